' Runs a New Hampshire divorce-case wizard: it loads a case, shows its petitioner, respondent and
' children in the form's controls, writes the controls back into those objects, saves them and
' checks each saved person for conflicts of interest. The fields m_case, m_plaintiff, m_defendant
' and m_currentChild are shared by every method here. The Bind methods make text edits flow
' straight into whichever object the field holds, while the Show and Save methods copy the
' remaining values by hand. Party and child saves copy m_case.index into their caseReference, so
' they take whatever index the case holds at that moment.
Imports DevExpress.XtraWizard
Imports DevExpress.XtraEditors
Imports BranoBexDB
Imports BranoBexDB.Divorce.Common

Partial Public Class frmNHDivorce
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Methods"

    ''' <summary>
    ''' Asks the database for parties whose name, SSN or tax ID match the given person on other
    ''' records, and opens a dialog listing them. When the returned list is empty, no dialog appears
    ''' and nothing else happens.
    ''' </summary>
    Private Sub DoConflictCheck(ByVal theSSN As String, ByVal theName As String, ByVal thisCaseID As Integer)
        Dim conflictList = New ArrayList
        conflictList = TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)
        If conflictList.Count > 0 Then
            Using dlg As New dlgConflicts
                Dim lvi As ListViewItem
                Dim items As New List(Of ListViewItem)
                ' Each entry is read as a String and becomes one list row. The rows are collected
                ' first and then added with a single AddRange call.
                For Each name As String In conflictList
                    lvi = New ListViewItem
                    lvi.Text = name

                    items.Add(lvi)
                Next
                dlg.lstConflicts.Items.AddRange(items.ToArray)

                ' The dialog is only built when at least one conflict came back, so the list
                ' always has rows here and each column is sized to its content.
                For Each hdr As ColumnHeader In dlg.lstConflicts.Columns
                    If dlg.lstConflicts.Items.Count = 0 Then
                        hdr.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        hdr.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If
                Next
                dlg.lstConflicts.Sort()

                ' The heading names the person passed in, not the people in the list.
                dlg.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName
                dlg.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Both folder option buttons share this handler. The custom-folder label and box are visible
    ''' only while the custom option is checked.
    ''' </summary>
    Private Sub optCaseFolder_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged
        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked
    End Sub

    ''' <summary>
    ''' Stores the chosen path in the custom-folder box only when the user confirms and the path is
    ''' non-empty and exists. Cancelling the dialog leaves the box unchanged.
    ''' </summary>
    Private Sub txtCustomCaseFolder_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        Using folderDlg As New FolderBrowserDialog
            folderDlg.Description = "Select the folder where you'd like to have BranoBex save your documents."

            If folderDlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If folderDlg.SelectedPath.Length > 0 And My.Computer.FileSystem.DirectoryExists(folderDlg.SelectedPath) Then
                    txtCustomCaseFolder.Text = folderDlg.SelectedPath
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Acts only on closes the user starts and only until the wizard has been cancelled. A form
    ''' with no Tag holds a new case and gets a three-way prompt: No deletes the case, Yes saves it,
    ''' and any other answer keeps the form open. A form with a Tag holds an existing case and only
    ''' asks for a yes/no confirmation, with no save or delete.
    ''' </summary>
    Private Sub frmNHDivorce_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing And Not m_cancelClicked Then
            If Me.Tag Is Nothing Then
                Dim dr As DialogResult
                Using confirmDlg As New dlgConfirmExit
                    dr = confirmDlg.ShowDialog()
                End Using
                If dr = Windows.Forms.DialogResult.No Then
                    Try
                        ' If the delete fails, the error is logged and shown, but the close still
                        ' goes ahead.
                        m_case.Delete()
                    Catch ex As Exception
                        My.Application.Log.WriteException(ex)
                        XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' Marks the wizard as cancelled, so any later user close skips these prompts.
                    ' The close proceeds because e.Cancel is left false.
                    m_cancelClicked = True
                    Exit Sub
                ElseIf dr = Windows.Forms.DialogResult.Yes Then
                    Try
                        ' SaveCase does not catch its own database errors. They land here and
                        ' cancel the close.
                        SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End Try

                    ' The folder is made only for a case with a non-zero index. It is attempted
                    ' only after the save above succeeded.
                    If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                        CreateDefaultCaseFolder()
                    End If
                Else
                    ' Any answer other than Yes or No, such as closing the confirm dialog, keeps
                    ' the wizard open.
                    e.Cancel = True
                End If
            Else
                ' An existing case is neither saved nor deleted here. Any answer but Yes cancels
                ' the close.
                If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the children list to sort on its first column and fills the attorney and state lists. A
    ''' form with no Tag starts a new case with New Hampshire domestic-relations defaults. A Tag
    ''' holding a TLCase becomes m_case, and its two parties are loaded. A Tag of any other type
    ''' gets neither branch, so m_case keeps its defaults and gets no state values.
    ''' </summary>
    Private Sub frmNHDivorce_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        myListViewSorter.SortColumn = 0
        lstChildren.ListViewItemSorter = myListViewSorter
        LoadMyAttorneys()
        LoadChildBirthStateList()
        LoadPlaceOfMarriageStateList()

        If Me.Tag Is Nothing Then
            m_case.state = "NH"
            m_case.stateFull = "New Hampshire"
            m_case.aop = "Domestic Relations"
            m_case.custom3 = "In the Matter of"
        Else
            If TypeOf Me.Tag Is BranoBexDB.TLCase Then
                m_case = CType(Me.Tag, BranoBexDB.TLCase)
                ' Parties are found through the string references kept on the case. The Save
                ' methods fill these with CStr of each party's id.
                m_plaintiff = Party.GetParty(m_case.pReference)
                m_defendant = Party.GetParty(m_case.dReference)

                ' The swap buttons are shown only when an existing case is being edited.
                btnSwapPetitioner.Visible = True
                btnSwapRespondent.Visible = True

                'set next button
                CaseWizard.NextText = "Save && &Next >"

                'set up the form header
                Me.Text = "Edit Case - " & m_case.caseName

                Exit Sub
            End If
        End If

    End Sub

    ''' <summary>
    ''' A name is the only required field. Without one nothing is saved, and a tooltip points at the
    ''' name box for about five seconds.
    ''' </summary>
    Private Sub SaveChild()
        If txtChildName.Text.Length = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You need to enter at least a name for the child before you can save.", txtChildName, 1)
            tipWizard.Show("You need to enter at least a name for the child before you can save.", txtChildName, 5000)
            Exit Sub
        End If

        ' Gender is stored as text: "0" is female, "1" is male and "-1" is neither. ShowChild
        ' reads the same codes back.
        If optChildFemale.Checked = True Then
            m_currentChild.gender = "0"
        ElseIf optChildMale.Checked = True Then
            m_currentChild.gender = "1"
        Else
            m_currentChild.gender = "-1"
        End If

        ' The date of birth is the editor's display text, not a typed date.
        m_currentChild.dob = dtChildDOB.Text

        ' The state code comes from the combo's selected item, and its full name comes from a
        ' database lookup. If the lookup returns an empty string, for example for a code it does
        ' not know, the code itself is stored as the full name too. This assignment overrides
        ' whatever the Text binding wrote into stateOfBirth.
        If cmbChildBirthState.SelectedItem Is Nothing Then
            m_currentChild.stateOfBirth = String.Empty
            m_currentChild.stateOfBirthFull = String.Empty
        Else
            m_currentChild.stateOfBirth = CStr(cmbChildBirthState.SelectedItem)
            m_currentChild.stateOfBirthFull = TL2Database.GetFullStateName(m_currentChild.stateOfBirth)
            If m_currentChild.stateOfBirthFull.Length = 0 Then
                m_currentChild.stateOfBirthFull = m_currentChild.stateOfBirth
            End If
        End If

        ' Links the child to the case's current index before saving.
        m_currentChild.caseReference = m_case.index
        ' On a failed save the current child and its entries stay on screen for a retry, and the
        ' refresh, conflict check and reset are skipped.
        Try
            m_currentChild.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the child: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Child", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        RefreshChildList()
        DoConflictCheck(m_currentChild.ssn, m_currentChild.fullName, CInt(m_case.index))

        ' A fresh Child must replace the saved one before BindChildFields runs. The bindings hold
        ' the object instance, so without rebinding, later typing would go into the child that was
        ' just saved. ShowChild then clears the fields that are not bound.
        m_currentChild = New Child
        BindChildFields()
        ShowChild()

    End Sub

    ''' <summary>
    ''' Copies the date of birth and gender into the respondent, then saves it, its opposing
    ''' counsel, the case's respondent reference and cleanup of other parties on the case, and ends
    ''' with a conflict check. A failed party save stops at once, so none of the later steps run.
    ''' </summary>
    Private Sub SaveDefendant()
        m_defendant.dob = dtDefendantDOB.Text

        If optDefendantFemale.Checked = True Then
            m_defendant.gender = "0"
        ElseIf optDefendantMale.Checked = True Then
            m_defendant.gender = "1"
        Else
            m_defendant.gender = "-1"
        End If

        m_defendant.positionInCase = "Respondent"
        m_defendant.caseReference = m_case.index
        Try
            m_defendant.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the Petitioner 2 / Respondent: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Petitioner 2 / Respondent", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' custom5 holds the party's attorney reference. When it does not name an attorney in the
        ' firm, it is saved as opposing counsel tied to this case and party id. A failure there is
        ' shown, but the rest of the method still runs.
        If Attorney.IsAttorneyInMyFirm(m_defendant.custom5) = False Then
            Dim oppCounsel As OpposingCounsel = OpposingCounsel.GetOpposingCounsel(m_defendant.custom5)
            oppCounsel.case_id = CInt(m_case.index)
            oppCounsel.client_id = CInt(m_defendant.id)
            Try
                oppCounsel.Save()
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        ' This changes the case only in memory. The case is not saved by this method, so the
        ' reference is stored by a later SaveCase.
        m_case.dReference = CStr(m_defendant.id)

        ' Every other party that GetParties returns for this case index under "Defendant" has its
        ' caseReference set to 0, which leaves only the current respondent attached. Errors here
        ' are only logged, and the loop goes on to the next party.
        For Each existingDefendant In Party.GetParties(m_case.index, "Defendant")
            Dim p As Party = CType(existingDefendant, Party)
            'Reset their case_id to 0; this will solve the multiple case numbers problem
            If p.id <> m_defendant.id Then
                p.caseReference = 0
                Try
                    p.Save()
                Catch ex As Exception
                    My.Application.Log.WriteEntry("Error correcting multiple party problem")
                    My.Application.Log.WriteException(ex)
                End Try
            End If
        Next

        DoConflictCheck(m_defendant.ssn, m_defendant.fullName, CInt(m_case.index))

    End Sub

    ''' <summary>
    ''' Does the same as SaveDefendant for the petitioner: dob and gender are copied in, the party
    ''' is saved, opposing counsel and the case's pReference are updated, other "Plaintiff" parties
    ''' on the case are detached, and a conflict check runs. A failed party save ends the method
    ''' before any of the later steps.
    ''' </summary>
    Private Sub SavePlaintiff()
        m_plaintiff.dob = dtPlaintiffDOB.Text

        If optPlaintiffFemale.Checked = True Then
            m_plaintiff.gender = "0"
        ElseIf optPlaintiffMale.Checked = True Then
            m_plaintiff.gender = "1"
        Else
            m_plaintiff.gender = "-1"
        End If

        m_plaintiff.positionInCase = "Petitioner"
        m_plaintiff.caseReference = m_case.index
        Try
            m_plaintiff.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the Petitioner: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Petitioner", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        If Attorney.IsAttorneyInMyFirm(m_plaintiff.custom5) = False Then
            Dim oppCounsel As OpposingCounsel = OpposingCounsel.GetOpposingCounsel(m_plaintiff.custom5)
            oppCounsel.case_id = CInt(m_case.index)
            oppCounsel.client_id = CInt(m_plaintiff.id)
            Try
                oppCounsel.Save()
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        'Case correction
        m_case.pReference = CStr(m_plaintiff.id)

        For Each existingPlaintiff In Party.GetParties(m_case.index, "Plaintiff")
            Dim p As Party = CType(existingPlaintiff, Party)
            'Reset their case_id to 0; this will solve the multiple case numbers problem
            If p.id <> m_plaintiff.id Then
                p.caseReference = 0
                Try
                    p.Save()
                Catch ex As Exception
                    My.Application.Log.WriteEntry("Error correcting multiple party problem")
                    My.Application.Log.WriteException(ex)
                End Try
            End If
        Next

        DoConflictCheck(m_plaintiff.ssn, m_plaintiff.fullName, CInt(m_case.index))

    End Sub

    ''' <summary>
    ''' Fills the child fields that are not bound from m_currentChild. The address option is chosen
    ''' by comparing address strings: the petitioner's address is checked first, so if both parents
    ''' share the child's address, the petitioner option is the one checked.
    ''' </summary>
    Private Sub ShowChild()
        txtChildName.Text = m_currentChild.fullName
        txtChildAddress.Text = m_currentChild.AddressString

        If txtChildAddress.Text = m_plaintiff.AddressString Then
            optPlaintiffAddress.Checked = True
        ElseIf txtChildAddress.Text = m_defendant.AddressString Then
            optDefendantAddress.Checked = True
        Else
            optOtherAddress.Checked = True
        End If

        If m_currentChild.gender = "0" Then
            optChildFemale.Checked = True
        ElseIf m_currentChild.gender = "1" Then
            optChildMale.Checked = True
        Else
            ' For the "-1" code or any unknown code, both gender buttons are cleared.
            optChildFemale.Checked = False
            optChildMale.Checked = False
        End If

        ' Only a dob that parses as a date is shown. Anything else clears the editor.
        If IsDate(m_currentChild.dob) Then
            dtChildDOB.EditValue = m_currentChild.dob
        Else
            dtChildDOB.EditValue = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Fills the respondent fields that are not bound. Unlike ShowChild, a gender other than "0" or
    ''' "1" leaves the gender buttons as they were.
    ''' </summary>
    Private Sub ShowDefendant()
        txtDefendantName.Text = m_defendant.fullName

        txtDefendantAddress.Text = m_defendant.AddressString
        txtDEmployerAddress.Text = m_defendant.EmployerAddressString

        If IsDate(m_defendant.dob) Then
            dtDefendantDOB.EditValue = m_defendant.dob
        Else
            dtDefendantDOB.EditValue = String.Empty
        End If

        If m_defendant.gender = "0" Then
            optDefendantFemale.Checked = True
        ElseIf m_defendant.gender = "1" Then
            optDefendantMale.Checked = True
        End If

        ' An attorney in the firm is shown by name. Any other reference is looked up as opposing
        ' counsel.
        If Attorney.IsAttorneyInMyFirm(m_defendant.custom5) = True Then
            txtDefendantAttorney.Text = Attorney.GetAttorney(m_defendant.custom5).fullName
        Else
            Dim o As New OpposingCounsel
            o = OpposingCounsel.GetOpposingCounsel(m_defendant.custom5)

            ' If the party's attorney reference does not resolve (id 0) and the client is the
            ' petitioner, the case's opposing counsel reference is tried. When that one resolves, it becomes the party's custom5
            ' in memory and is saved with the party's next save.
            If o.id = 0 And m_case.clientPosition = "Petitioner" And m_case.ocReference.Length > 0 Then
                o = OpposingCounsel.GetOpposingCounsel(m_case.ocReference)
                If o.id <> 0 Then
                    m_defendant.custom5 = m_case.ocReference
                End If
            End If

            ' Shows the full name of whichever opposing-counsel record was last fetched. This can
            ' be the unresolved first lookup when the fallback does not apply or also fails.
            txtDefendantAttorney.Text = o.fullName
        End If
    End Sub

    ''' <summary>
    ''' Mirrors ShowDefendant for the petitioner. The fallback to the case's opposing counsel
    ''' applies when the client is the respondent.
    ''' </summary>
    Private Sub ShowPlaintiff()
        txtPlaintiffName.Text = m_plaintiff.fullName

        txtPlaintiffAddress.Text = m_plaintiff.AddressString
        txtPEmployerAddress.Text = m_plaintiff.EmployerAddressString

        If IsDate(m_plaintiff.dob) Then
            dtPlaintiffDOB.EditValue = m_plaintiff.dob
        Else
            dtPlaintiffDOB.EditValue = String.Empty
        End If

        If m_plaintiff.gender = "0" Then
            optPlaintiffFemale.Checked = True
        ElseIf m_plaintiff.gender = "1" Then
            optPlaintiffMale.Checked = True
        End If

        If Attorney.IsAttorneyInMyFirm(m_plaintiff.custom5) = True Then
            txtPlaintiffAttorney.Text = Attorney.GetAttorney(m_plaintiff.custom5).fullName
        Else
            Dim o As New OpposingCounsel
            o = OpposingCounsel.GetOpposingCounsel(m_plaintiff.custom5)

            ' Same fallback as for the respondent, when the client is the respondent.
            If o.id = 0 And m_case.clientPosition = "Respondent" And m_case.ocReference.Length > 0 Then
                o = OpposingCounsel.GetOpposingCounsel(m_case.ocReference)
                If o.id <> 0 Then
                    m_plaintiff.custom5 = m_case.ocReference
                End If
            End If

            txtPlaintiffAttorney.Text = o.fullName
        End If
    End Sub

    ''' <summary>
    ''' Each control's bindings are cleared before the new one is added, because WinForms will not
    ''' accept two bindings to the same control property. OnPropertyChanged pushes each keystroke
    ''' into the child object right away.
    ''' </summary>
    Private Sub BindChildFields()
        txtChildSSN.DataBindings.Clear()
        txtChildSSN.DataBindings.Add(New Binding("Text", m_currentChild, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))

        txtChildBirthCity.DataBindings.Clear()
        txtChildBirthCity.DataBindings.Add(New Binding("Text", m_currentChild, "cityOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))

        txtChildBirthCounty.DataBindings.Clear()
        txtChildBirthCounty.DataBindings.Add(New Binding("Text", m_currentChild, "countyOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))

        cmbChildBirthState.DataBindings.Clear()
        cmbChildBirthState.DataBindings.Add(New Binding("Text", m_currentChild, "stateOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))

        txtChildBirthCountry.DataBindings.Clear()
        txtChildBirthCountry.DataBindings.Add(New Binding("Text", m_currentChild, "countryOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    ''' <summary>
    ''' These petitioner fields reach the object only through bindings. The dob and gender are
    ''' copied by SavePlaintiff, and the name and address are not written by this code.
    ''' </summary>
    Private Sub BindPlaintiffFields()
        txtPlaintiffPhone.DataBindings.Clear()
        txtPlaintiffPhone.DataBindings.Add(New Binding("Text", m_plaintiff, "phone", False, DataSourceUpdateMode.OnPropertyChanged))

        txtPlaintiffEmail.DataBindings.Clear()
        txtPlaintiffEmail.DataBindings.Add(New Binding("Text", m_plaintiff, "email", False, DataSourceUpdateMode.OnPropertyChanged))

        txtPlaintiffSSN.DataBindings.Clear()
        txtPlaintiffSSN.DataBindings.Add(New Binding("Text", m_plaintiff, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))

        txtPlaintiffPOB.DataBindings.Clear()
        txtPlaintiffPOB.DataBindings.Add(New Binding("Text", m_plaintiff, "pob", False, DataSourceUpdateMode.OnPropertyChanged))

        txtPEmployerName.DataBindings.Clear()
        txtPEmployerName.DataBindings.Add(New Binding("Text", m_plaintiff, "employerName", False, DataSourceUpdateMode.OnPropertyChanged))

        txtPEmployerPhone.DataBindings.Clear()
        txtPEmployerPhone.DataBindings.Add(New Binding("Text", m_plaintiff, "employerPhone", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    ''' <summary>
    ''' Same bindings as for the petitioner, pointed at m_defendant. They must be set again whenever
    ''' m_defendant is replaced.
    ''' </summary>
    Private Sub BindDefendantFields()
        txtDefendantPhone.DataBindings.Clear()
        txtDefendantPhone.DataBindings.Add(New Binding("Text", m_defendant, "phone", False, DataSourceUpdateMode.OnPropertyChanged))

        txtDefendantEmail.DataBindings.Clear()
        txtDefendantEmail.DataBindings.Add(New Binding("Text", m_defendant, "email", False, DataSourceUpdateMode.OnPropertyChanged))

        txtDefendantSSN.DataBindings.Clear()
        txtDefendantSSN.DataBindings.Add(New Binding("Text", m_defendant, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))

        txtDefendantPOB.DataBindings.Clear()
        txtDefendantPOB.DataBindings.Add(New Binding("Text", m_defendant, "pob", False, DataSourceUpdateMode.OnPropertyChanged))

        txtDEmployerName.DataBindings.Clear()
        txtDEmployerName.DataBindings.Add(New Binding("Text", m_defendant, "employerName", False, DataSourceUpdateMode.OnPropertyChanged))

        txtDEmployerPhone.DataBindings.Clear()
        txtDEmployerPhone.DataBindings.Add(New Binding("Text", m_defendant, "employerPhone", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    ''' <summary>
    ''' Writes the case-level controls into m_case and saves it. The attorney reference changes only
    ''' when the selected item is an Attorney; otherwise the earlier value stays.
    ''' </summary>
    Private Sub SaveCase()
        If cmbCaseAttorney.SelectedItem IsNot Nothing And TypeOf cmbCaseAttorney.SelectedItem Is Attorney Then
            m_case.aReference = CType(cmbCaseAttorney.SelectedItem, Attorney).bboNum
        End If

        m_case.active = optCaseActive.Checked

        ' The opposing side's position always mirrors the client's. If neither button is checked,
        ' both positions and the opposing-counsel reference are cleared.
        If optCasePlaintiff.Checked Then
            m_case.clientPosition = "Petitioner"
            m_case.nmcPosition = "Respondent"
        ElseIf optCaseDefendant.Checked Then
            m_case.clientPosition = "Respondent"
            m_case.nmcPosition = "Petitioner"
        Else
            m_case.clientPosition = String.Empty
            m_case.nmcPosition = String.Empty
            m_case.ocReference = String.Empty
        End If

        ' custom1 holds a custom folder path only when that option is checked and the typed folder
        ' exists. For example, if the custom option is checked but the folder was deleted, custom1
        ' is stored empty.
        If optCustomCaseFolder.Checked Then
            If txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) = True Then
                m_case.custom1 = txtCustomCaseFolder.Text
            Else
                m_case.custom1 = String.Empty
            End If
        Else
            m_case.custom1 = String.Empty
        End If

        ' Both marriage dates are stored as the editors' display text.
        m_case.marriedLastDate = dtCaseDLL.Text
        m_case.dateOfMarriage = dtCaseDOM.Text

        ' Uses the same full-name fallback as the child's birth state: an empty lookup result
        ' stores the state code in both fields.
        If cmbCaseMarriageState.SelectedItem Is Nothing Then
            m_case.stateOfMarriage = String.Empty
            m_case.stateOfMarriageFull = String.Empty
        Else
            m_case.stateOfMarriage = CStr(cmbCaseMarriageState.SelectedItem)
            m_case.stateOfMarriageFull = TL2Database.GetFullStateName(m_case.stateOfMarriage)
            If m_case.stateOfMarriageFull.Length = 0 Then
                m_case.stateOfMarriageFull = m_case.stateOfMarriage
            End If
        End If

        m_case.Save()

    End Sub

#End Region

End Class
