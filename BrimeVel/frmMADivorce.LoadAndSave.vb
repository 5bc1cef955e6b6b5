' Drives the load, save and close steps of a Massachusetts divorce case wizard. On load it either
' gives a new case its state and practice-area defaults or takes an existing case passed in
' through Tag, along with that case's plaintiff and defendant. The save routines copy control
' values into the child or party objects and save them. The party saves also link outside counsel
' and detach other parties holding the same role, and every successful save ends with a
' conflict-of-interest check whose matches appear in a dialog. The show routines push stored
' values back into the controls, and closing decides whether the temporary case record is deleted,
' saved or kept open.
Imports DevExpress.XtraEditors
Imports BranoBexDB

Partial Public Class frmMADivorce
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Asks the database for conflict matches on this SSN and name within the case, and opens the
    ''' modal dlgConflicts only when at least one match comes back. Each returned string becomes one
    ''' list row, so an empty result shows nothing and callers can run this after every save.
    ''' </summary>
    Private Sub DoConflictCheck(ByVal theSSN As String, ByVal theName As String, ByVal thisCaseID As Integer)
        Dim AL As New ArrayList

        ' The ArrayList created above is simply replaced by the returned list.
        AL = BranoBexDB.TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)

        If AL.Count > 0 Then

            Using newForm As New dlgConflicts
                Dim newList As New List(Of ListViewItem)

                For Each Entry As String In AL
                    Dim newItem As New ListViewItem
                    newItem.Text = Entry
                    newList.Add(newItem)
                Next
                newForm.lstConflicts.Items.AddRange(newList.ToArray)
                ' Columns are sized after AddRange so that ColumnContent measures the added rows;
                ' header size is used only when the list holds no items.
                For Each ch As ColumnHeader In newForm.lstConflicts.Columns
                    If newForm.lstConflicts.Items.Count = 0 Then
                        ch.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        ch.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If
                Next
                newForm.lstConflicts.Sort()
                newForm.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName
                newForm.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both radio buttons, so the custom-folder label and box are visible
    ''' exactly while the custom option is checked.
    ''' </summary>
    Private Sub optCaseFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged
        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked
    End Sub

    Private Sub txtCustomCaseFolder_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick
        BrimeVel.Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        Using dgFolder As New FolderBrowserDialog
            dgFolder.Description = "Select the folder where you'd like to have TurboLaw save your documents."
            If dgFolder.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The text box keeps its previous value unless the dialog returns OK with a
                ' non-empty path that exists as a directory.
                If dgFolder.SelectedPath.Length > 0 And My.Computer.FileSystem.DirectoryExists(dgFolder.SelectedPath) Then
                    txtCustomCaseFolder.Text = dgFolder.SelectedPath
                End If
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Only user-initiated closes not already flagged by m_cancelClicked are intercepted. With no
    ''' Tag (a new case), the confirm dialog decides: No deletes the temporary record, Yes saves it,
    ''' and any other result cancels the close. With a Tag (an existing case), a Yes/No prompt
    ''' guards the exit and nothing is deleted.
    ''' </summary>
    Private Sub frmMADivorce_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing And Not m_cancelClicked Then
            If Me.Tag Is Nothing Then
                Dim result As DialogResult
                Using dg As New dlgConfirmExit
                    result = dg.ShowDialog
                End Using
                If result = System.Windows.Forms.DialogResult.No Then
                    'the temporary record can be deleted.
                    Try
                        ' A failed delete is logged and shown to the user, but the close still
                        ' goes ahead.
                        m_case.Delete()
                    Catch ex As Exception
                        My.Application.Log.WriteException(ex)
                        XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & ControlChars.NewLine & ControlChars.NewLine & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' Setting the flag before leaving lets the close continue, and any later
                    ' FormClosing pass then skips these prompts.
                    m_cancelClicked = True
                    Exit Sub
                End If
                ' Yes keeps the case. When the save throws, the user is told and the form stays
                ' open.
                If result = System.Windows.Forms.DialogResult.Yes Then
                    'the temporary record must be saved
                    Try
                        SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & ControlChars.NewLine & ControlChars.NewLine & ex.Message & ControlChars.NewLine & ControlChars.NewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End Try
                    ' The default case folder is created only when the default option is selected
                    ' and the case has a nonzero index after SaveCase.
                    If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                        CreateDefaultCaseFolder()
                    End If
                Else
                    'the cancel was cancelled; the process is not cancelled.
                    e.Cancel = True
                    Exit Sub
                End If
            Else
                'the wizard is being used to edit an existing case; we are not inserting a new one
                If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    'we are treating an existing case; don't delete it.
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The children list is sorted on its first column through myListViewSorter, and the lookup
    ''' lists are filled before the case branch. A Tag of Nothing marks a new case that gets the MA
    ''' defaults. A TLCase Tag marks an edit: the case and both parties load from their stored
    ''' references, the swap buttons appear, and the Next button shows that it also saves. A Tag of
    ''' any other type matches neither branch.
    ''' </summary>
    Private Sub frmMADivorce_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        myListViewSorter.SortColumn = 0
        Me.lstChildren.ListViewItemSorter = myListViewSorter

        LoadMyAttorneys()
        LoadChildBirthStateList()
        LoadPlaceOfMarriageStateList()

        If Me.Tag Is Nothing Then
            m_case.state = "MA"
            m_case.stateFull = "Massachusetts"
            m_case.aop = "Divorce and Family Law"
        ElseIf TypeOf Me.Tag Is BranoBexDB.TLCase Then
            m_case = CType(Me.Tag, BranoBexDB.TLCase)
            m_plaintiff = Divorce.Common.Party.GetParty(m_case.pReference)
            m_defendant = Divorce.Common.Party.GetParty(m_case.dReference)
            Me.btnSwapPlaintiff.Visible = True
            Me.btnSwapDefendant.Visible = True
            ' "&&" renders a literal ampersand and "&N" makes N the access key.
            Me.CaseWizard.NextText = "Save && &Next >"
            Me.Text = "Edit Case - " & m_case.caseName
        End If

    End Sub

    ''' <summary>
    ''' Without a name it shows a tooltip and saves nothing. After a successful save the list is
    ''' refreshed, conflicts are checked, and a fresh Child is bound and shown so the fields are
    ''' ready for the next child. A failed save leaves the current child and its fields untouched.
    ''' </summary>
    Private Sub SaveChild()

        If Me.txtChildName.Text.Length = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You need to enter at least a name for the child before you can save.", txtChildName, 1)
            ' The tooltip is shown once for 1 millisecond and then again for 5000, so it stays
            ' visible for five seconds.
            tipWizard.Show("You need to enter at least a name for the child before you can save.", txtChildName, 5000)
            Exit Sub
        End If
        ' Female maps to "0", male to "1" and neither to "-1"; ShowChild reads back the same
        ' encoding.
        If optChildFemale.Checked Then
            m_currentChild.gender = "0"
        ElseIf optChildMale.Checked Then
            m_currentChild.gender = "1"
        Else
            m_currentChild.gender = "-1"
        End If
        ' DOB is taken from the editor's display text, not from its EditValue.
        m_currentChild.dob = dtChildDOB.Text

        If Me.cmbChildBirthState.SelectedItem Is Nothing Then
            m_currentChild.stateOfBirth = String.Empty
            m_currentChild.stateOfBirthFull = String.Empty
        Else
            m_currentChild.stateOfBirth = CStr(Me.cmbChildBirthState.SelectedItem)
            ' When the full-name lookup returns an empty string, the abbreviation fills both
            ' fields instead.
            m_currentChild.stateOfBirthFull = TL2Database.GetFullStateName(m_currentChild.stateOfBirth)
            If m_currentChild.stateOfBirthFull.Length = 0 Then m_currentChild.stateOfBirthFull = m_currentChild.stateOfBirth

        End If

        ' The child is tied to the case through its index, which is also what the conflict check
        ' below scopes to.
        m_currentChild.caseReference = m_case.index
        Try
            m_currentChild.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the child: " & ControlChars.NewLine & ControlChars.NewLine & ex.Message, "Error Saving Child", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        RefreshChildList()
        DoConflictCheck(m_currentChild.ssn, m_currentChild.fullName, CInt(m_case.index))
        m_currentChild = New Divorce.Common.Child
        BindChildFields()

        ShowChild()
    End Sub

    ''' <summary>
    ''' Copies DOB and gender into m_defendant, marks it as the Defendant of this case and saves it.
    ''' On a failed save it returns before anything else changes. When the attorney referenced by
    ''' custom5 is not in the firm, an OpposingCounsel record is linked to this case and party. The
    ''' case then points dReference at this defendant, and every other Defendant party found on the
    ''' case is detached by setting its caseReference to 0. Finally the conflict check runs.
    ''' </summary>
    Private Sub SaveDefendant()
        m_defendant.dob = dtDefendantDOB.Text

        If optDefendantFemale.Checked Then
            m_defendant.gender = "0"
        ElseIf optDefendantMale.Checked Then
            m_defendant.gender = "1"
        Else
            m_defendant.gender = "-1"
        End If

        m_defendant.positionInCase = "Defendant"
        m_defendant.caseReference = m_case.index
        Try
            m_defendant.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the Defendant: " & ControlChars.NewLine & ControlChars.NewLine & ex.Message, "Error Saving Defendant", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
        ' A failed attorney save is reported but does not stop the rest of the method.
        If Not BranoBexDB.Attorney.IsAttorneyInMyFirm(m_defendant.custom5) Then
            Dim oc As Divorce.Common.OpposingCounsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_defendant.custom5)
            oc.case_id = CInt(m_case.index)
            oc.client_id = CInt(m_defendant.id)
            Try
                oc.Save()
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem saving the attorney for the party: " & ControlChars.NewLine & ControlChars.NewLine & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If


        ' The case keeps the party id as a string reference; ShowDefendant and Load rely on it to
        ' find the party again.
        m_case.dReference = CStr(m_defendant.id)

        ' A failed detach is only logged, so the loop goes on and the method still reaches the
        ' conflict check.
        For Each p As Divorce.Common.Party In Divorce.Common.Party.GetParties(m_case.index, "Defendant")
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
    ''' Does the same as SaveDefendant for the Plaintiff role: it sets pReference and detaches every
    ''' other Plaintiff party on the case. A failed party save returns early, while attorney and
    ''' detach failures do not stop the method.
    ''' </summary>
    Private Sub SavePlaintiff()
        m_plaintiff.dob = dtPlaintiffDOB.Text

        If optPlaintiffFemale.Checked Then
            m_plaintiff.gender = "0"
        ElseIf optPlaintiffMale.Checked Then
            m_plaintiff.gender = "1"
        Else
            m_plaintiff.gender = "-1"
        End If

        m_plaintiff.positionInCase = "Plaintiff"
        m_plaintiff.caseReference = m_case.index
        Try
            m_plaintiff.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the Plaintiff: " & ControlChars.NewLine & ControlChars.NewLine & ex.Message, "Error Saving Plaintiff", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try
        If Not BranoBexDB.Attorney.IsAttorneyInMyFirm(m_plaintiff.custom5) Then
            Dim oc As Divorce.Common.OpposingCounsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_plaintiff.custom5)
            oc.case_id = CInt(m_case.index)
            oc.client_id = CInt(m_plaintiff.id)
            Try
                oc.Save()
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem saving the attorney for the party: " & ControlChars.NewLine & ControlChars.NewLine & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If

        ' pReference is written only after the plaintiff has saved, so the id it holds is the one
        ' Save produced.
        m_case.pReference = CStr(m_plaintiff.id)

        For Each p As Divorce.Common.Party In Divorce.Common.Party.GetParties(m_case.index, "Plaintiff")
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
    ''' The address option is picked by an exact string match against the plaintiff's address first,
    ''' then the defendant's. If both parties share the child's address, the plaintiff option wins.
    ''' A gender of "-1" or any other value leaves the gender options as they were, and a DOB that
    ''' is not a date clears the editor.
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
        End If

        If IsDate(m_currentChild.dob) Then
            dtChildDOB.EditValue = m_currentChild.dob
        Else
            dtChildDOB.EditValue = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Fills the defendant controls from m_defendant. The attorney box shows the firm attorney's
    ''' name when custom5 refers to one, and otherwise the opposing counsel found for custom5, with
    ''' a fallback to the case-level reference.
    ''' </summary>
    Private Sub ShowDefendant()
        txtDefendantName.Text = m_defendant.fullName
        txtDefendantAddress.Text = m_defendant.AddressString
        If IsDate(m_defendant.dob) Then
            dtDefendantDOB.EditValue = m_defendant.dob
        Else
            dtDefendantDOB.EditValue = String.Empty
        End If

        ' As in ShowChild, only "0" and "1" change the gender options, so "-1" leaves whatever was
        ' checked before.
        If m_defendant.gender = "0" Then
            optDefendantFemale.Checked = True
        ElseIf m_defendant.gender = "1" Then
            optDefendantMale.Checked = True
        End If
        If BranoBexDB.Attorney.IsAttorneyInMyFirm(m_defendant.custom5) Then
            txtDefendantAttorney.Text = BranoBexDB.Attorney.GetAttorney(m_defendant.custom5).fullName
        Else
            ' The new instance is replaced by the lookup result on the next line.
            Dim oc As New BranoBexDB.Divorce.Common.OpposingCounsel
            oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_defendant.custom5)
            ' When the defendant's own attorney reference finds no counsel (id 0), the case-level
            ' counsel is tried when the client is the plaintiff. custom5 is rewritten only when that
            ' fallback finds a record.
            If oc.id = 0 And m_case.clientPosition = "Plaintiff" And m_case.ocReference.Length > 0 Then
                oc = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_case.ocReference)
                If oc.id <> 0 Then m_defendant.custom5 = m_case.ocReference
            End If
            ' When no counsel is found, the text comes from the fullName of whatever object the
            ' lookup returned.
            txtDefendantAttorney.Text = oc.fullName
        End If
    End Sub

End Class
