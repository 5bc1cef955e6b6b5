' Loads the workers' compensation code lists into their dropdowns and drives the case wizard for
' this form. When the form is shown, every section is bound and then displayed. Leaving the Case
' page forward validates it, copies its choices into m_case, saves the DIA record and then saves
' the case. Leaving the Parties page forward saves each party and stores their ids on m_case.
' Finish saves the injury, the medical treatment and then the case, and Cancel either deletes the
' provisional records or saves them. Tag being Nothing selects the new-case paths, and
' m_cancelClicked is set whenever the form may exit.
Imports System.Text.RegularExpressions
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraWizard
Imports BranoBexDB
Imports BranoBexDB.WorkersComp
Imports BranoBexDB.WorkersComp.MA

Partial Public Class frmMAWorkersComp
    Inherits DevExpress.XtraEditors.XtraForm


#Region "Load Codes"

    ''' <summary>
    ''' Reads Resources\BodyCodes.txt from the application folder, one code per line. A line must
    ''' split on ';' into exactly two fields, and every double quote is stripped from both, so
    ''' "12";"Head" becomes Code 12 with Description Head. A blank line or a description containing
    ''' another ';' gives a field count other than two, so that line is logged and skipped. If the
    ''' file is absent, the list stays empty and the dropdowns are still cleared.
    ''' </summary>
    Private Sub LoadBodyCodes()
        Dim codes As New ArrayList

        Dim codesFile As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "Resources")
        codesFile = System.IO.Path.Combine(codesFile, "BodyCodes.txt")
        If My.Computer.FileSystem.FileExists(codesFile) Then
            Dim sr As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(codesFile)

            Do Until sr.EndOfStream
                Dim line As String = sr.ReadLine
                Dim lineSplit() As String = line.Split(";"c)
                If lineSplit.Length = 2 Then
                    ' Replace removes every quote in the field, not only the surrounding pair, so
                    ' a quote inside a description is lost too.
                    Dim code As New WCCode With {.Code = lineSplit(0).Replace("""", String.Empty), .Description = lineSplit(1).Replace("""", String.Empty)}
                    codes.Add(code)
                Else
                    My.Application.Log.WriteEntry("Error reading code: " & line)
                End If
            Loop

            ' Close runs only after the last line is read, once the loop reaches EndOfStream.
            sr.Close()

        End If

        ' Load the codes into the dropdowns.
        cmbBodyCodeA.Properties.Items.Clear()
        ' Each dropdown is cleared before the range is added, so calling this again replaces the
        ' entries instead of duplicating them.
        cmbBodyCodeB.Properties.Items.Clear()
        cmbBodyCodeC.Properties.Items.Clear()
        ' The same WCCode instances go into all three dropdowns, so the three lists hold shared
        ' item objects while each keeps its own selection.
        cmbBodyCodeA.Properties.Items.AddRange(codes)
        cmbBodyCodeB.Properties.Items.AddRange(codes)
        cmbBodyCodeC.Properties.Items.AddRange(codes)

    End Sub

    ''' <summary>
    ''' Works exactly like LoadBodyCodes, but reads Resources\IndustryCodes.txt and fills only the
    ''' employer industry dropdown. It uses the same two-field, quote-stripped format and logs any
    ''' line that does not split into two fields.
    ''' </summary>
    Private Sub LoadIndustryCodes()
        Dim codes As New ArrayList

        Dim codesFile As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "Resources")
        codesFile = System.IO.Path.Combine(codesFile, "IndustryCodes.txt")
        If My.Computer.FileSystem.FileExists(codesFile) Then
            Dim sr As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(codesFile)

            Do Until sr.EndOfStream
                Dim line As String = sr.ReadLine
                Dim lineSplit() As String = line.Split(";"c)
                If lineSplit.Length = 2 Then
                    Dim code As New WCCode With {.Code = lineSplit(0).Replace("""", String.Empty), .Description = lineSplit(1).Replace("""", String.Empty)}
                    codes.Add(code)
                Else
                    My.Application.Log.WriteEntry("Error reading code: " & line)
                End If
            Loop

            sr.Close()

        End If

        ' Load the codes into the dropdowns.
        cmbEmployerIndustryCode.Properties.Items.Clear()
        ' When the file is missing, an empty list is added here, which leaves the dropdown with no
        ' entries.
        cmbEmployerIndustryCode.Properties.Items.AddRange(codes)
    End Sub

    ''' <summary>
    ''' Works like LoadBodyCodes, but reads Resources\InjuryCodes.txt and fills the three injury
    ''' code dropdowns with one shared list.
    ''' </summary>
    Private Sub LoadInjuryCodes()
        Dim codes As New ArrayList

        Dim codesFile As String = System.IO.Path.Combine(My.Application.Info.DirectoryPath, "Resources")
        codesFile = System.IO.Path.Combine(codesFile, "InjuryCodes.txt")
        If My.Computer.FileSystem.FileExists(codesFile) Then
            Dim sr As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(codesFile)

            Do Until sr.EndOfStream
                Dim line As String = sr.ReadLine
                Dim lineSplit() As String = line.Split(";"c)
                If lineSplit.Length = 2 Then
                    Dim code As New WCCode With {.Code = lineSplit(0).Replace("""", String.Empty), .Description = lineSplit(1).Replace("""", String.Empty)}
                    codes.Add(code)
                Else
                    My.Application.Log.WriteEntry("Error reading code: " & line)
                End If
            Loop

            sr.Close()

        End If

        ' Load the codes into the dropdowns.
        cmbInjuryCodeA.Properties.Items.Clear()
        cmbInjuryCodeB.Properties.Items.Clear()
        cmbInjuryCodeC.Properties.Items.Clear()
        cmbInjuryCodeA.Properties.Items.AddRange(codes)
        cmbInjuryCodeB.Properties.Items.AddRange(codes)
        cmbInjuryCodeC.Properties.Items.AddRange(codes)

    End Sub

#End Region

    ''' <summary>
    ''' Runs all the Bind* calls for every section first, and only then the Show* calls. Every
    ''' section is therefore bound before any section is displayed.
    ''' </summary>
    Private Sub frmMAWorkersComp_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        BindCaseFields()
        BindDIAFields()
        BindEmployeeFields()
        BindEmployerFields()
        BindInsurerFields()
        BindThirdPartyFields()
        BindThirdPartyInsurerFields()
        BindVRFields()
        BindInjuryFields()
        BindMedicalTreatmentFields()

        ShowCase()
        ShowEmployee()
        ShowEmployer()
        ShowInsurer()
        ShowThirdParty()
        ShowThirdPartyInsurer()
        ShowVR()
        ShowInjury()
        ShowMedicalTreatment()

    End Sub

    ''' <summary>
    ''' Handles Cancel on the wizard. Setting e.Cancel keeps the wizard open, and setting
    ''' m_cancelClicked marks that the form is allowed to exit. A new case offers three choices:
    ''' discard (No), save (Yes) or stay (anything else). An edited case only asks for confirmation,
    ''' because its records were already saved as the user moved forward through the pages.
    ''' </summary>
    Private Sub CaseWizard_CancelClick(sender As Object, e As ComponentModel.CancelEventArgs) Handles CaseWizard.CancelClick

        ' Logs the handler's own name together with the form name.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)

        ' See if we're editing.
        If Tag Is Nothing Then ' We're creating.

            ' Create a dialog to prompt the user.
            Dim dlg As DialogResult
            ' Using disposes the dialog as soon as its result has been read.
            Using cDlg As New dlgConfirmExit
                dlg = cDlg.ShowDialog()
            End Using

            ' No means discard. The provisional records written on earlier forward page changes
            ' are deleted, and the form then exits even if a delete failed.
            If dlg = DialogResult.No Then ' Delete the case.

                ' The inner handler catches any failure of the deletes, so this outer handler is
                ' reached only if the logging or the message box in the inner handler throws.
                Try

                    Try

                        ' Delete the case, DIA and employee objects.
                        m_case.Delete()
                        m_dia.Delete()
                        m_employee.Delete()

                        ' Only delete the other party objects of OTHER roles-- if they match, they're likely the same person for both roles. If we deleted those, we'd be deleting the main part again.
                        If TypeOf cmbEmployerName.SelectedItem Is Employer And Not m_employer.Equals(cmbEmployerName.SelectedItem) Then m_employer.Delete()
                        If TypeOf cmbInsurerName.SelectedItem Is Insurer And Not m_insurer.Equals(cmbInsurerName.SelectedItem) Then m_insurer.Delete()
                        If TypeOf cmbMTFacilityName.SelectedItem Is MedicalTreatment And Not m_medicalTreatment.Equals(cmbMTFacilityName.SelectedItem) Then m_medicalTreatment.Delete()
                        If TypeOf cmbTPName.SelectedItem Is ThirdParty And Not m_thirdParty.Equals(cmbTPName.SelectedItem) Then m_thirdParty.Delete()
                        If TypeOf cmbTPIName.SelectedItem Is ThirdPartyInsurer And Not m_thirdPartyInsurer.Equals(cmbTPIName.SelectedItem) Then m_thirdPartyInsurer.Delete()
                        If TypeOf cmbVRName.SelectedItem Is VocationalRehabilitation And Not m_vr.Equals(cmbVRName.SelectedItem) Then m_vr.Delete()
                        ' The injury record is deleted unconditionally, after all the party
                        ' checks.
                        m_injury.Delete()

                    Catch ex As Exception
                        My.Application.Log.WriteException(ex)
                        XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                Catch ex As Exception
                    My.Application.Log.WriteException(ex)
                    XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                ' Set the cancelClicked() flag so we go ahead and exit.
                m_cancelClicked = True

            ElseIf dlg = DialogResult.Yes Then ' Save the case.

                Try

                    ' If saving fails, the wizard stays open and the method returns, so no folder
                    ' is created and m_cancelClicked stays unset.
                    SaveCase()

                Catch ex As Exception
                    XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Return
                End Try

                ' Create a default case folder, if requested and possible.
                If optDefaultCaseFolder.Checked And m_case.index <> 0 Then CreateDefaultCaseFolder()
                ' The default folder is created only after a successful save with the
                ' default-folder option chosen. A case index of 0 skips folder creation.
                m_cancelClicked = True

            Else ' User hit cancel.

                ' Closing the confirm dialog any other way keeps the wizard open and changes
                ' nothing.
                e.Cancel = True
                Return

            End If

        Else ' We are editing.

            ' Editing offers no save or discard here. Answering Yes only lets the form exit, and
            ' answering No cancels the close.
            If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If

            Return

        End If


    End Sub

    ''' <summary>
    ''' Saves the injury, then the medical treatment, then the case, in that order. A failure in
    ''' either of the first two shows a message and sets e.Cancel, but does not stop the steps that
    ''' follow. Only a failure in SaveCase returns early.
    ''' </summary>
    Private Sub CaseWizard_FinishClick(sender As Object, e As ComponentModel.CancelEventArgs) Handles CaseWizard.FinishClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)

        ' Save the Injury information.
        Try
            SaveInjury()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the injury information:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Injury", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try

        ' Save the Medical Treatment information.
        Try
            SaveMedicalTreatment()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the medical treatment information:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Medical Treatment", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End Try

        ' The ids are stored on the case as strings. They must be copied after SaveInjury and
        ' SaveMedicalTreatment and before SaveCase, or the saved case would hold stale references.
        m_case.jReference = CStr(m_injury.id)
        m_case.mReference = CStr(m_medicalTreatment.id)

        ' Save the case.
        Try
            ' A failure here cancels the finish and returns before the folder step, so the wizard
            ' stays open for another attempt.
            SaveCase()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Return
        End Try

        ' The case has been successfully saved-- we should create a default case folder, if requested.
        If optDefaultCaseFolder.Checked And m_case.index <> 0 Then CreateDefaultCaseFolder()

        ' Well we're all done, so set [m_cancelClicked()] to True so that we go ahead and exit the form.
        m_cancelClicked = True

    End Sub

    ''' <summary>
    ''' Builds the path CasesPath\state\aop\index from the saved case. For example, CasesPath
    ''' C:\Cases, state MA, aop WC and index 57 give C:\Cases\MA\WC\57. An existing folder is left
    ''' alone. A creation failure only shows a message and is not rethrown, so the caller still
    ''' finishes or exits.
    ''' </summary>
    Private Sub CreateDefaultCaseFolder()

        Dim caseFolder As String = My.Settings.CasesPath
        ' Path.Combine throws if state or aop is Nothing or holds invalid path characters. That
        ' exception is not caught in this method.
        caseFolder = System.IO.Path.Combine(caseFolder, m_case.state)
        caseFolder = System.IO.Path.Combine(caseFolder, m_case.aop)
        caseFolder = System.IO.Path.Combine(caseFolder, CStr(m_case.index))

        ' Create the folder.
        If Not My.Computer.FileSystem.DirectoryExists(caseFolder) Then
            Try
                ' My.Computer.FileSystem.CreateDirectory also creates any missing parent folders,
                ' such as the state and aop levels.
                My.Computer.FileSystem.CreateDirectory(caseFolder)
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem creating the default folder for your case: " & vbCrLf & vbCrLf & ex.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

    End Sub


    ''' <summary>
    ''' Only forward moves are checked and saved, and moving back never validates or saves anything.
    ''' e.PrevPage is the page being left, and only the Case and Parties pages are handled, matched
    ''' by their control names. Renaming those pages in the designer would silently skip this logic.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(sender As Object, e As WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging

        If e.Direction = Direction.Forward Then ' Moving forward with the wizard.

            Select Case e.PrevPage.Name

                Case "WizardPageCase" ' They're done with the Case page.

                    ' Make sure they've entered all required fields.
                    If txtCaseName.Text.Length = 0 Then ' No case name selected.
                        ' Each check shows a tooltip on the offending control, cancels the page
                        ' change and returns, so only the first failing check is reported. The
                        ' tooltip is shown twice, first with a 1 ms duration and then with the
                        ' real display time of 5000 ms.
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Case Name Required"
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 1)
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 5000)
                        e.Cancel = True
                        Return
                    End If
                    ' A case with no attorney selected cannot leave the Case page.
                    If cmbCaseAttorney.SelectedItem Is Nothing Then ' No case attorney selected.
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Attorney Required"
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 1)
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 5000)
                        e.Cancel = True
                        Return
                    End If
                    ' The page is blocked only when all five client-position options are
                    ' unchecked. The tooltip is anchored to the employee option.
                    If Not optEmployee.Checked And Not optEmployer.Checked And Not optInsurer.Checked And Not optThirdParty.Checked And Not optThirdPartyInsurer.Checked Then ' No client position selected.
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Selection Required"
                        tipWizard.Show("You must select which party you are representing before you can continue.", optEmployee, 1)
                        tipWizard.Show("You must select which party you are representing before you can continue.", optEmployee, 5000)
                        e.Cancel = True
                        Return
                    End If
                    ' A custom folder must be non-empty and must already exist. These tooltips
                    ' stay for 8000 ms because they are longer and name the default-folder option
                    ' as the alternative.
                    If optCustomCaseFolder.Checked Then
                        If txtCustomCaseFolder.Text.Length = 0 Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Folder Required"
                            tipWizard.Show("You must select a folder for this case before you can continue." & vbCrLf & vbCrLf & "If you don't want to use a custom folder for this case, choose the " & vbCrLf & "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("You must select a folder for this case before you can continue." & vbCrLf & vbCrLf & "If you don't want to use a custom folder for this case, choose the " & vbCrLf & "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Return
                        End If
                        If Not My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Invalid Folder"
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbCrLf & "select a folder for this case before you can continue." & vbCrLf & vbCrLf & "If you don't want to use a custom folder for this case, choose the " & vbCrLf & "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbCrLf & "select a folder for this case before you can continue." & vbCrLf & vbCrLf & "If you don't want to use a custom folder for this case, choose the " & vbCrLf & "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Return
                        End If
                    End If

                    ' Save values to [m_case].
                    m_case.active = optCaseActive.Checked
                    ' aReference stores the attorney's bboNum. The cast assumes the selected item
                    ' is an Attorney and throws otherwise.
                    If cmbCaseAttorney.SelectedItem IsNot Nothing Then m_case.aReference = CType(cmbCaseAttorney.SelectedItem, Attorney).bboNum
                    ' custom1 holds "0" for the default folder or the folder path for a custom
                    ' one. If neither option is checked, custom1 keeps its earlier value.
                    If optDefaultCaseFolder.Checked Then m_case.custom1 = "0"
                    If optCustomCaseFolder.Checked AndAlso txtCustomCaseFolder.Text.Length > 0 Then
                        If My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then m_case.custom1 = txtCustomCaseFolder.Text
                    End If
                    ' The branches are exclusive, so only the first checked option applies. That
                    ' branch sets clientPosition and copies the attorney's name and bboNum, plus
                    ' the firm details from FirmInfo.GetFirm, into the represented party's a*
                    ' fields. Attorney fields copied earlier into a different party are not
                    ' cleared if the position changes.
                    If optEmployee.Checked Then ' The representing party is the employee.
                        m_case.clientPosition = "Employee"
                        If cmbCaseAttorney.SelectedItem IsNot Nothing Then
                            Dim ba As Attorney = CType(cmbCaseAttorney.SelectedItem, Attorney)
                            ' The firm is looked up again inside each branch, and only when an
                            ' attorney is selected.
                            Dim firm As FirmInfo = FirmInfo.GetFirm
                            With m_employee
                                .aFullName = ba.fullName
                                .aBBONum = ba.bboNum
                                .aFirm = firm.name
                                .aAddress1 = firm.address1
                                .aAddress2 = firm.address2
                                .aCity = firm.city
                                .aState = firm.state
                                .aStateFull = firm.stateFull
                                .aZip = firm.zip
                                .aPhone = firm.phone
                                .aFax = firm.fax
                            End With
                        End If
                    ElseIf optEmployer.Checked Then ' The representing party is the employer.
                        m_case.clientPosition = "Employer"
                        If cmbCaseAttorney.SelectedItem IsNot Nothing Then
                            Dim ba As Attorney = CType(cmbCaseAttorney.SelectedItem, Attorney)
                            Dim firm As FirmInfo = FirmInfo.GetFirm
                            With m_employer
                                .aFullName = ba.fullName
                                .aBBONum = ba.bboNum
                                .aFirm = firm.name
                                .aAddress1 = firm.address1
                                .aAddress2 = firm.address2
                                .aCity = firm.city
                                .aState = firm.state
                                .aStateFull = firm.stateFull
                                .aZip = firm.zip
                                .aPhone = firm.phone
                                .aFax = firm.fax
                            End With
                        End If
                    ElseIf optInsurer.Checked Then ' The representing party is the insurer.
                        m_case.clientPosition = "Insurer"
                        If cmbCaseAttorney.SelectedItem IsNot Nothing Then
                            Dim ba As Attorney = CType(cmbCaseAttorney.SelectedItem, Attorney)
                            Dim firm As FirmInfo = FirmInfo.GetFirm
                            With m_insurer
                                .aFullName = ba.fullName
                                .aBBONum = ba.bboNum
                                .aFirm = firm.name
                                .aAddress1 = firm.address1
                                .aAddress2 = firm.address2
                                .aCity = firm.city
                                .aState = firm.state
                                .aStateFull = firm.stateFull
                                .aZip = firm.zip
                                .aPhone = firm.phone
                                .aFax = firm.fax
                            End With
                        End If
                    ElseIf optThirdParty.Checked Then ' The representing party is the third party.
                        m_case.clientPosition = "Third Party"
                        If cmbCaseAttorney.SelectedItem IsNot Nothing Then
                            Dim ba As Attorney = CType(cmbCaseAttorney.SelectedItem, Attorney)
                            Dim firm As FirmInfo = FirmInfo.GetFirm
                            With m_thirdParty
                                .aFullName = ba.fullName
                                .aBBONum = ba.bboNum
                                .aFirm = firm.name
                                .aAddress1 = firm.address1
                                .aAddress2 = firm.address2
                                .aCity = firm.city
                                .aState = firm.state
                                .aStateFull = firm.stateFull
                                .aZip = firm.zip
                                .aPhone = firm.phone
                                .aFax = firm.fax
                            End With
                        End If
                    ElseIf optThirdPartyInsurer.Checked Then ' The representing party is the third party insurer.
                        m_case.clientPosition = "Third Party Insurer"
                        If cmbCaseAttorney.SelectedItem IsNot Nothing Then
                            Dim ba As Attorney = CType(cmbCaseAttorney.SelectedItem, Attorney)
                            Dim firm As FirmInfo = FirmInfo.GetFirm
                            With m_thirdPartyInsurer
                                .aFullName = ba.fullName
                                .aBBONum = ba.bboNum
                                .aFirm = firm.name
                                .aAddress1 = firm.address1
                                .aAddress2 = firm.address2
                                .aCity = firm.city
                                .aState = firm.state
                                .aStateFull = firm.stateFull
                                .aZip = firm.zip
                                .aPhone = firm.phone
                                .aFax = firm.fax
                            End With
                        End If
                    End If


                    ' Update the creation date to today if this was a brand new case.
                    If Tag Is Nothing Then m_case.cCreationDate = CDate(Date.Today.ToShortDateString)

                    ' Save the DIA information so we have a reference.
                    Try
                        ' The DIA record is saved first so its id can go into dReference before
                        ' the case is saved. A failure here only shows a message: the page change
                        ' continues and the case is saved with its previous dReference.
                        m_dia.Save()
                        m_case.dReference = CStr(m_dia.id)
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the DIA information for your case:" & vbCrLf & vbCrLf & ex.Message, "Error Saving DIA Information", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' Save the case.
                    Try
                        ' Only a case save failure cancels the move to the next page.
                        SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try

                ' Leaving the Parties page saves each party in its own Try. A failure shows a
                ' message but neither stops the remaining saves nor cancels the page change. The
                ' party ids are then copied onto the case so a partly finished wizard still
                ' references them.
                Case "WizardPageParties" ' They're done with the primary parties page.

                    ' Save the Employee information.
                    Try
                        SaveEmployee()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the employee's information:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Employee", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' Save the Employer information.
                    Try
                        SaveEmployer()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the employer's information:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Employer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' Save the Insurer information.
                    Try
                        SaveInsurer()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the insurer's information:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Insurer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' Save the Third Party information.
                    Try
                        SaveThirdParty()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the third party's information:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Third Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' Save the Third Party Insurer information.
                    Try
                        SaveThirdPartyInsurer()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the third party insurer's information:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Third Party Insurer", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' Save the Vocational Rehabilitation Provider information.
                    Try
                        SaveVR()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the vocational rehabilitation provider's information:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Vocational Rehabilitation Provider", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' Execute a case save so that we have some reference to these new parties in case this case isn't completed.
                    m_case.eReference = CStr(m_employee.id)
                    ' Each reference is taken from the party's id after its save above, so a party
                    ' that failed to save contributes whatever id it already had.
                    m_case.rReference = CStr(m_employer.id)
                    m_case.cReference = CStr(m_insurer.id)
                    m_case.tReference = CStr(m_thirdParty.id)
                    m_case.iReference = CStr(m_thirdPartyInsurer.id)
                    m_case.vReference = CStr(m_vr.id)
                    ' Calls m_case.Save directly rather than SaveCase. A failure shows a message
                    ' but does not cancel the page change.
                    Try
                        m_case.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

            End Select

        End If

    End Sub

End Class
