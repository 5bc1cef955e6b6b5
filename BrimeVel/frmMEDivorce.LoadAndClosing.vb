' Runs the divorce-case wizard's load, close, party-save and child-save steps around shared state:
' m_case, m_currentParty, m_currentChild and m_cancelClicked. Whether Tag is Nothing separates a
' new case from an edited one, both when the form loads and when it closes. SaveParty and
' SaveChild each follow the same path: check the required inputs, copy option and combo states
' onto the current record, save it, refresh the matching list, run DoConflictCheck, then swap in a
' blank record and rebind the fields. When a new case is closed, the user chooses to discard it
' (delete), keep it (save and maybe create the default folder) or stay in the wizard.
Imports DevExpress.XtraEditors

Partial Public Class frmMEDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Asks the database for entries that share this SSN or name, passing the case id along, and
    ''' shows the conflicts dialog only when at least one string comes back; an empty result shows
    ''' nothing.
    ''' </summary>
    Private Sub DoConflictCheck(ByVal theSSN As String, theName As String, thisCaseID As Integer)
        Dim tmpResults As New ArrayList()

        tmpResults = BranoBexDB.TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)
        If tmpResults.Count > 0 Then
            Using tmpForm As New dlgConflicts()
                Dim lvItems As New List(Of ListViewItem)
                ' Each result must be a String, since the loop variable is typed; each one becomes
                ' a single row in the dialog's list.
                For Each tmpStr As String In tmpResults
                    Dim lvItem As New ListViewItem()
                    lvItem.Text = tmpStr
                    lvItems.Add(lvItem)
                Next

                tmpForm.lstConflicts.Items.AddRange(lvItems.ToArray)

                ' Each column is sized to its contents when rows exist, otherwise to its header
                ' text.
                For Each lv As ColumnHeader In tmpForm.lstConflicts.Columns
                    If tmpForm.lstConflicts.Items.Count = 0 Then
                        lv.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        lv.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If
                Next
                tmpForm.lstConflicts.Sort()

                tmpForm.lblHeading.Text = "These parties share the same name/SSN/taxID as " + theName
                tmpForm.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' The sorters are attached before any list is filled, so rows sort on the first column from
    ''' the start.
    ''' </summary>
    Private Sub frmMEDivorce_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        childListViewSorter.SortColumn = 0
        lstChildren.ListViewItemSorter = childListViewSorter
        partyListViewSorter.SortColumn = 0
        lstParties.ListViewItemSorter = partyListViewSorter

        LoadMyAttorneys()
        LoadChildBirthStateList()
        LoadPlaceOfMarriageStateList()
        ' Nothing in Tag means a new case, which is seeded as a Maine family-matters case. A
        ' TLCase in Tag is adopted for editing. Any other Tag type leaves m_case untouched and
        ' sets no defaults.
        If Me.Tag Is Nothing Then
            m_case.state = "ME"
            m_case.stateFull = "Maine"
            m_case.aop = "Family Matters"
        Else
            If TypeOf Me.Tag Is BranoBexDB.TLCase Then
                m_case = CType(Me.Tag, BranoBexDB.TLCase)
                ' In WinForms text "&&" shows a literal ampersand and "&N" makes N the keyboard
                ' mnemonic.
                Me.CaseWizard.NextText = "Save && &Next >"
                Me.Text = "Edit Case - " & m_case.caseName
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both radio buttons, so the custom folder label and box track the custom
    ''' option whichever button changed.
    ''' </summary>
    Private Sub optCaseFolder_CheckedChanged(sender As Object, e As EventArgs) Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged
        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked
    End Sub

    Private Sub txtCustomCaseFolder_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Name)
        Using tmpForm As New FolderBrowserDialog
            tmpForm.Description = "Select the folder where you'd like to have BranoBex save your documents."
            If tmpForm.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' A chosen path is kept only if it is non-empty and exists; otherwise the box
                ' keeps its old text.
                If tmpForm.SelectedPath.Length > 0 And My.Computer.FileSystem.DirectoryExists(tmpForm.SelectedPath) Then
                    txtCustomCaseFolder.Text = tmpForm.SelectedPath
                End If
            End If
        End Using
    End Sub

    Private Sub frmMEDivorce_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Prompts appear only for a user-initiated close that has not already been marked as
        ' cancelled.
        If e.CloseReason = CloseReason.UserClosing And Not m_cancelClicked Then
            If Me.Tag Is Nothing Then
                Dim tmpRes As DialogResult
                Using tmpDlg As New dlgConfirmExit
                    tmpRes = tmpDlg.ShowDialog()
                End Using

                ' No discards the temporary case. Yes saves it. Any other result, such as a
                ' cancel, keeps the wizard open.
                If tmpRes = Windows.Forms.DialogResult.No Then
                    Try
                        m_case.Delete()
                    Catch ex As Exception
                        My.Application.Log.WriteException(ex)
                        XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & ex.Message, _
                                            "Error Deleting Temporary Objects", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                    End Try
                    ' The flag is set even when the delete fails, and the close is not cancelled
                    ' in either case.
                    m_cancelClicked = True
                ElseIf tmpRes = Windows.Forms.DialogResult.Yes Then
                    Try
                        SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & _
                                            "Your case may not have been fully saved.", _
                                            "Error Saving Case", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                        ' A failed save keeps the form open so the entered data is not lost, and
                        ' Exit Sub skips folder creation.
                        e.Cancel = True
                        Exit Sub
                    End Try

                    ' Runs only when SaveCase did not throw. The nonzero index check stops a folder being
                    ' made for a case that never got a record, and it only applies when the
                    ' default folder option is chosen.
                    If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                        CreateDefaultCaseFolder()
                    End If
                Else
                    e.Cancel = True
                End If
            Else
                ' When editing an existing case, closing only needs a yes/no confirmation; nothing
                ' is saved or deleted here.
                If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", _
                                       MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing is saved unless a plaintiff or defendant role is chosen and a name is entered; a
    ''' missing input instead gets a five-second tooltip on its control.
    ''' </summary>
    Private Sub SaveParty()
        'first check to make sure there's the basic of info available - the is they are either a pla or def, and get the last name
        If Not optPlaintiff.Checked And Not optDefendant.Checked Then
            'no party type is selected
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Selection Required"
            tipWizard.Show("You must select whether this party is a plaintiff or defendant" & vbCrLf & _
                           "in this case before you can save.", optPlaintiff, 1)
            tipWizard.Show("You must select whether this party is a plaintiff or defendant" & vbCrLf & _
                           "in this case before you can save.", optPlaintiff, 5000)
        ElseIf txtName.Text.Length = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You need to enter at least a name for the party before you can save.", txtName, 1)
            tipWizard.Show("You need to enter at least a name for the party before you can save.", txtName, 5000)
        Else
            'get the party from the form
            If optFemale.Checked Then
                ' Party gender codes are "0" female, "1" male and "2" for neither; children use
                ' "-1" for neither.
                m_currentParty.gender = "0"
            ElseIf optMale.Checked Then
                m_currentParty.gender = "1"
            Else
                m_currentParty.gender = "2"
            End If
            If optPlaintiff.Checked Then
                m_currentParty.positionInCase = "Plaintiff"
            ElseIf optDefendant.Checked Then
                m_currentParty.positionInCase = "Defendant"
            Else
                m_currentParty.positionInCase = String.Empty
            End If
            m_currentParty.dob = dtDOB.Text
            ' The party is tied to the case through the case's index.
            m_currentParty.caseReference = m_case.index

            Try
                ' If the save throws, the user sees the error and the method stops, leaving the
                ' form's values in place for a retry.
                m_currentParty.Save()
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem saving the party: " & ControlChars.CrLf & ControlChars.CrLf & ex.Message, _
                                    "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            ' custom5 is passed as the attorney key. When it is not a firm attorney, an
            ' opposing-counsel record is linked to this case and to the party's id, read after the
            ' party save. A failed attorney save is reported, but the party flow continues.
            If Not BranoBexDB.Attorney.IsAttorneyInMyFirm(m_currentParty.custom5) Then
                Dim tmpAttorney As BranoBexDB.Divorce.Common.OpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_currentParty.custom5)
                tmpAttorney.case_id = m_case.index
                tmpAttorney.client_id = m_currentParty.id
                Try
                    tmpAttorney.Save()
                Catch ex As Exception
                    XtraMessageBox.Show("There was a problem saving the attorney for the party: " & ControlChars.CrLf & ControlChars.CrLf & ex.Message, _
                                    "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

            ' Parties are checked for conflicts only when an SSN is present, unlike children,
            ' which are always checked.
            If m_currentParty.ssn.Length > 0 Then DoConflictCheck(m_currentParty.ssn, m_currentParty.fullName, m_case.index)
            RefreshPartiesList()
            m_currentParty = New BranoBexDB.Divorce.Common.Party
            BindPartyFields()
            ShowParty()
            ' The flag is cleared last, after binding and showing, so the blank party starts out
            ' marked unchanged.
            m_currentParty.hasChanged = False
        End If
    End Sub

    ''' <summary>
    ''' Only the child's name is required; without it a tooltip appears and nothing is saved.
    ''' </summary>
    Private Sub SaveChild()
        'first check to make sure there's the basic of info available
        If txtChildName.Text.Length = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You need to enter at least a name for the child before you can save.", txtChildName, 1)
            tipWizard.Show("You need to enter at least a name for the child before you can save.", txtChildName, 5000)
        Else
            'get the child from the form
            If optChildFemale.Checked Then
                m_currentChild.gender = "0"
            ElseIf optChildMale.Checked Then
                m_currentChild.gender = "1"
            Else
                m_currentChild.gender = "-1"
            End If
            m_currentChild.dob = dtChildDOB.Text
            If cmbChildBirthState.SelectedItem Is Nothing Then
                m_currentChild.stateOfBirth = String.Empty
                m_currentChild.stateOfBirthFull = String.Empty
            Else
                ' The combo holds a state code, and its full name is looked up. If the lookup
                ' returns an empty string, the code itself is stored as the full name, so a code
                ' "XX" with no match gives "XX" for both fields.
                m_currentChild.stateOfBirth = CStr(cmbChildBirthState.SelectedItem)
                m_currentChild.stateOfBirthFull = BranoBexDB.TL2Database.GetFullStateName(m_currentChild.stateOfBirth)
                If m_currentChild.stateOfBirthFull.Length = 0 Then
                    m_currentChild.stateOfBirthFull = m_currentChild.stateOfBirth
                End If
            End If

            m_currentChild.CommonBirth = chkCommonChild.Checked
            ' A parent reference holds the selected Party's id, or 0 when no Party is selected.
            If TypeOf cmbBirthFather.SelectedItem Is BranoBexDB.Divorce.Common.Party Then
                m_currentChild.bfRef = CType(cmbBirthFather.SelectedItem, BranoBexDB.Divorce.Common.Party).id
            Else
                m_currentChild.bfRef = 0
            End If

            If TypeOf cmbBirthMother.SelectedItem Is BranoBexDB.Divorce.Common.Party Then
                m_currentChild.mRef = CType(cmbBirthMother.SelectedItem, BranoBexDB.Divorce.Common.Party).id
            Else
                m_currentChild.mRef = 0
            End If
            m_currentChild.AdultDependent = chkAdultDependant.Checked
            m_currentChild.caseReference = m_case.index

            Try
                m_currentChild.Save()
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem saving the child: " & ControlChars.CrLf & ControlChars.CrLf & ex.Message, _
                                    "Error Saving Child", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End Try

            RefreshChildList()

            ' This runs after the list refresh and without checking whether the child's SSN is
            ' empty.
            DoConflictCheck(m_currentChild.ssn, m_currentChild.fullName, m_case.index)

            m_currentChild = New BranoBexDB.Divorce.Common.Child
            ' Both parent selections are cleared before rebinding, so the blank child starts with
            ' no birth father or mother chosen.
            cmbBirthFather.SelectedItem = Nothing
            cmbBirthMother.SelectedItem = Nothing
            BindChildFields()
            ShowChild()
        End If
    End Sub

End Class
