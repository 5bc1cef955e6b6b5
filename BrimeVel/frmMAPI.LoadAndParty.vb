' Runs a case-and-party wizard form: on load it either edits a case passed in through Tag or seeds
' defaults for a new one, and on closing it asks whether to save or discard. Party entry flows
' through SaveParty, which checks the inputs, copies visible fields into m_currentParty, saves it
' and its outside attorney, and runs a conflict check. It then swaps in a fresh Person, and
' BindPartyFields and ShowParty bring the controls back in line with it. m_case, m_currentParty,
' m_cancelClicked and Me.Tag are shared across these handlers.
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports BranoBexDB
Imports DevExpress.XtraEditors.DXErrorProvider

Partial Public Class frmMAPI
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Asks the database for parties matching the SSN or name outside this case, and shows them in
    ''' a sorted dialog only when at least one is returned.
    ''' </summary>
    Private Sub DoConflictCheck(theSSN As String, theName As String, thisCaseID As Integer)

        Dim listOfParties As New ArrayList

        listOfParties = TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)

        If listOfParties.Count > 0 Then
            'we have a conflict of interest!
            Using dlg As New dlgConflicts
                Dim listOfConflicts As New List(Of ListViewItem)
                ' Each returned entry is treated as a String and becomes the text of one list row.
                For Each x As String In listOfParties
                    Dim aNewLVI As New ListViewItem
                    aNewLVI.Text = x
                    listOfConflicts.Add(aNewLVI)
                Next

                'See if there are no entries, resize the columns
                dlg.lstConflicts.Items.AddRange(listOfConflicts.ToArray)
                ' Columns fit their header when the list is empty and their content otherwise.
                For Each col As ColumnHeader In dlg.lstConflicts.Columns
                    If dlg.lstConflicts.Items.Count = 0 Then
                        col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If
                Next
                dlg.lstConflicts.Sort()
                dlg.lblHeading.Text = "These parties share the same name/SSN/taxID as " + theName
                dlg.ShowDialog()
            End Using
        End If

    End Sub

    ''' <summary>
    ''' One handler serves both folder options, so the custom-folder label and box show only while
    ''' the custom option is selected.
    ''' </summary>
    Private Sub optCaseFolder_CheckedChanged(sender As Object, e As EventArgs) Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged

        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked

    End Sub

    ''' <summary>
    ''' Logs the click under this method's name and the form name before opening the folder picker.
    ''' </summary>
    Private Sub txtCustomCaseFolder_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)

        Using dlg As New FolderBrowserDialog
            dlg.Description = "Select the folder where you'd like to have BranoBex save your documents."

            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only a non-empty path to a folder that exists is copied into the box; a
                ' cancelled dialog or a bad path leaves the previous text unchanged.
                If dlg.SelectedPath.Length > 0 And My.Computer.FileSystem.DirectoryExists(dlg.SelectedPath) = True Then
                    txtCustomCaseFolder.Text = dlg.SelectedPath
                End If
            End If
        End Using
    End Sub


    ''' <summary>
    ''' Hiding the district box also clears its text, so a district typed earlier does not linger
    ''' after Superior is chosen.
    ''' </summary>
    Private Sub optCaseSuperiorOrDistrict_CheckedChanged(sender As Object, e As EventArgs) Handles optCaseDistrict.CheckedChanged, optCaseSuperior.CheckedChanged
        txtCaseDistrict.Visible = optCaseDistrict.Checked
        lblCaseDistrict.Visible = optCaseDistrict.Checked
        If txtCaseDistrict.Visible = False Then
            txtCaseDistrict.Text = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Prompts only for closes started by the user that have not already been cancelled or
    ''' discarded. A null Tag marks a new case, which gets the save/discard/cancel dialog; an edited
    ''' case gets a plain yes/no confirmation.
    ''' </summary>
    Private Sub frmMAPI_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing And m_cancelClicked = False Then

            If Me.Tag Is Nothing Then

                'confirm
                Dim result As System.Windows.Forms.DialogResult
                Using dlgConfirmExit As New dlgConfirmExit
                    result = dlgConfirmExit.ShowDialog
                End Using

                ' No discards the work by deleting the stored case. A delete failure is logged and
                ' shown, but the form still closes.
                If result = System.Windows.Forms.DialogResult.No Then
                    'then delete the case object from the database -- discard any changes and exit the wizard
                    Try
                        m_case.Delete()
                    Catch ex As Exception
                        My.Application.Log.WriteException(ex)
                        XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbNewLine & vbNewLine & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' Setting the flag makes any later user close skip these prompts.
                    m_cancelClicked = True
                ElseIf result = System.Windows.Forms.DialogResult.Yes Then
                    'save everything and exit
                    Try
                        ' A save failure is reported, and e.Cancel keeps the form open.
                        SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Cancelling the close keeps the wizard open, so the user can retry after
                        ' a failed save.
                        e.Cancel = True
                        Exit Sub
                    End Try

                    ' The default folder is created only after a successful save, and only when
                    ' the case index is not Nothing (for a numeric index, not zero).
                    If optDefaultCaseFolder.Checked = True And Not m_case.index = Nothing Then
                        CreateDefaultCaseFolder()
                    End If

                Else
                    'then :cancelClicked
                    e.Cancel = True
                End If
            Else
                ' Anything other than Yes, including closing the message box, keeps the form open.
                If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' The list sorter is attached, and the firm's attorneys are loaded, before the Tag is
    ''' inspected.
    ''' </summary>
    Private Sub frmMAPI_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Set up the list view
        myListViewSorter.SortColumn = 0 'Sort by the item text

        lstParties.ListViewItemSorter = myListViewSorter

        'Load the attorneys that are listed in this directory ONLY
        LoadMyAttorneys()

        If Not Me.Tag Is Nothing Then
            ' A Tag that is neither Nothing nor a TLCase leaves m_case as it is and sets no
            ' defaults.
            If TypeOf Me.Tag Is TLCase Then
                'editing a case
                m_case = CType(Me.Tag, TLCase)
                ' In the button text, "&&" shows a literal ampersand and "&N" makes N the access
                ' key.
                CaseWizard.NextText = "Save && &Next >"
                Me.Text = "Edit Case - " + m_case.caseName
            End If
        Else
            'set the defaults for the case
            m_case.state = "MA"
            m_case.stateFull = "Massachusetts"
            m_case.aop = "Personal Injury"
        End If

    End Sub

    ''' <summary>
    ''' Returns early, with a tooltip on the offending control, when no role is selected or the name
    ''' is blank. Nothing is saved in either case.
    ''' </summary>
    Private Sub SaveParty()
        'Did the user actually define a party?
        If cmbPartyTypes.SelectedItem Is Nothing Then
            tipWizard.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Selection Required"
            ' The tip is shown first with a 1 ms duration, then again for 5000 ms, on the same
            ' control.
            tipWizard.Show("You must select what this party's role in this case is before" & vbNewLine & "you can save.", cmbPartyTypes, 1)
            tipWizard.Show("You must select what this party's role in this case is before" & vbNewLine & "you can save.", cmbPartyTypes, 5000)
            Exit Sub
        End If

        If cmbName.Text.Length = 0 Then
            tipWizard.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You need to enter at least a name for the party before you can save.", cmbName, 1)
            tipWizard.Show("You need to enter at least a name for the party before you can save.", cmbName, 5000)
            Exit Sub
        End If

        ' Gender is written only while its group is visible. The codes are female "0", male "1",
        ' and "2" for any other choice, and ShowParty reads them back the same way.
        If grpPartyGender.Visible = True Then
            If optFemale.Checked Then
                m_currentParty.gender = "0"
            ElseIf optMale.Checked Then
                m_currentParty.gender = "1"
            Else
                m_currentParty.gender = "2"
            End If
        End If

        m_currentParty.pType = cmbPartyTypes.SelectedItem.ToString

        ' Each date is copied only when its picker is visible for this party type, so hidden dates
        ' keep whatever the object already held.
        If dtDOB.Visible Then
            m_currentParty.dob = dtDOB.Text
        End If

        If dtAccident.Visible Then
            m_currentParty.doa = dtAccident.Text
        End If

        If dtAdmission.Visible Then
            m_currentParty.doh = dtAdmission.Text
        End If

        If dtDisability.Visible Then
            m_currentParty.ddb = dtDisability.Text
        End If

        If dtExamination.Visible Then
            m_currentParty.doe = dtExamination.Text
        End If

        If dtDOD.Visible Then
            m_currentParty.dod = dtDOD.Text
        End If

        ' Links the party to the current case before saving.
        m_currentParty.cReference = m_case.index

        Try
            m_currentParty.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine & vbNewLine & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' Only attorneys outside the firm are copied onto this case and client. client_id is read
        ' after the party save, so it takes the id as it stands then.
        If Attorney.IsAttorneyInMyFirm(m_currentParty.aReference) Then
            'do nothing
        Else
            'get the attorney object and put a copy of this object into the appropriate attorney listview
            Dim thisAttorney As PersonalInjury.MA.Attorney = PersonalInjury.MA.Attorney.GetAttorney(m_currentParty.aReference)
            thisAttorney.case_id = m_case.index
            thisAttorney.client_id = m_currentParty.id

            ' An attorney save failure is reported but does not stop the conflict check or the
            ' form reset that follow.
            Try
                thisAttorney.Save()
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbNewLine & vbNewLine & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        'Do a conflict search to see if this name is the same as another name
        DoConflictCheck(m_currentParty.ssn, m_currentParty.fml, m_case.index)

        ' After the list refresh, a new empty Person replaces the saved one. Rebinding must
        ' follow, or the text boxes would keep writing into the saved object.
        RefreshPartiesList()
        m_currentParty = New PersonalInjury.MA.Person
        BindPartyFields()

        ShowParty()
    End Sub

    ''' <summary>
    ''' ShowHideFields runs first because every Visible check below depends on the layout chosen for
    ''' the party type.
    ''' </summary>
    Private Sub ShowParty(Optional ByVal ResetPartyTypeCheckboxes As Object = True)
        ShowHideFields(m_currentParty.pType)

        cmbName.Text = m_currentParty.fml
        txtAddress.Text = m_currentParty.AddressString
        ' The attorney name is looked up from aReference on every call, including for a freshly
        ' created party.
        txtAttorney.Text = PersonalInjury.MA.Attorney.GetAttorney(m_currentParty.aReference).fullName

        'Fill the radio button
        If grpPartyGender.Visible = True Then
            If m_currentParty.gender = "0" Then
                optFemale.Checked = True
            ElseIf m_currentParty.gender = "1" Then
                optMale.Checked = True
            Else
                optNone.Checked = True
            End If
        End If

        ''Select on the combobox the current type of pType
        cmbPartyTypes.SelectedItem = Nothing

        For Each s As String In Me.cmbPartyTypes.Properties.Items
            If s = m_currentParty.pType Then
                cmbPartyTypes.SelectedItem = s
            End If
        Next

        If dtDOB.Visible Then
            ' A stored value that IsDate rejects, such as an empty string, blanks the picker
            ' instead of being assigned.
            If IsDate(m_currentParty.dob) Then
                dtDOB.EditValue = m_currentParty.dob
            Else
                dtDOB.EditValue = String.Empty
            End If
        End If

        If dtAccident.Visible Then
            If IsDate(m_currentParty.doa) Then
                dtAccident.EditValue = m_currentParty.doa
            Else
                dtAccident.EditValue = String.Empty
            End If
        End If

        If dtAdmission.Visible Then
            If IsDate(m_currentParty.doh) Then
                dtAdmission.EditValue = m_currentParty.doh
            Else
                dtAdmission.EditValue = String.Empty
            End If

        End If

        If dtDisability.Visible Then
            If IsDate(m_currentParty.ddb) Then
                dtDisability.EditValue = m_currentParty.ddb
            Else
                dtDisability.EditValue = String.Empty
            End If
        End If

        If dtExamination.Visible Then
            If IsDate(m_currentParty.doe) Then
                dtExamination.EditValue = m_currentParty.doe
            Else
                dtExamination.EditValue = String.Empty
            End If
        End If

        If dtDOD.Visible Then
            If IsDate(m_currentParty.dod) Then
                dtDOD.EditValue = m_currentParty.dod
            Else
                dtDOD.EditValue = String.Empty
            End If
        End If

    End Sub

    ''' <summary>
    ''' Clearing before adding keeps each control bound only to the current m_currentParty.
    ''' OnPropertyChanged pushes every edit into the object as it happens, not when the control
    ''' loses focus.
    ''' </summary>
    Private Sub BindPartyFields()
        'Bind the other text controls
        txtPhone.DataBindings.Clear()
        txtPhone.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_currentParty, "phone", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

        txtEmail.DataBindings.Clear()
        txtEmail.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_currentParty, "email", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

        txtSSN.DataBindings.Clear()
        txtSSN.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_currentParty, "ssn", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

        txtCaseReference.DataBindings.Clear()
        ' The case-reference box is bound to the party's custom1 property.
        txtCaseReference.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_currentParty, "custom1", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    End Sub


End Class
