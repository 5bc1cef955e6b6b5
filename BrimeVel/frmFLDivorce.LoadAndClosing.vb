' Handles the Florida divorce wizard's start-up, its closing prompts, the choice of a custom case
' folder and the saving of each party, with warnings about possible conflicts. Load either takes
' an existing case passed in Tag for editing or fills in defaults for a new case, and Tag later
' decides which exit prompt FormClosing shows. SaveParty checks the inputs, copies the option
' buttons into m_currentParty, saves it against m_case.index, records opposing counsel and runs
' DoConflictCheck when the party has an SSN. It then starts a blank party. Shared state is m_case,
' m_currentParty and m_cancelClicked.
Imports BranoBexDB

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls

Partial Public Class frmFLDivorce
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Conflict Checking"

    ''' <summary>
    ''' Looks for other parties on other cases who share the same ssn or who have the same name.
    ''' </summary>
    Private Sub DoConflictCheck(ByVal theSSN As String, ByVal theName As String, ByVal thisCaseID As Integer)
        Dim conflictList As New System.Collections.ArrayList
        ' The returned list replaces the empty one created above, and each of its entries is used
        ' as the text of one list item.
        conflictList = Global.BranoBexDB.TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)
        If conflictList.Count > 0 Then      'Any dupes - need to warn the user
            Using theForm As New dlgConflicts
                Dim lvitems As New List(Of ListViewItem)
                For Each thisLine In conflictList
                    Dim newLVitem As New ListViewItem
                    newLVitem.Text = thisLine
                    lvitems.Add(newLVitem)
                Next
                theForm.lstConflicts.Items.AddRange(lvitems.ToArray)
                Dim column As ColumnHeader
                ' Columns fit their content here, since the dialog only opens when at least one
                ' conflict line was added; header sizing would apply only to an empty list.
                For Each column In theForm.lstConflicts.Columns
                    If theForm.lstConflicts.Items.Count = 0 Then
                        column.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        column.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If
                Next
                theForm.lstConflicts.Sort()
                theForm.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName
                theForm.ShowDialog()
            End Using
        End If
    End Sub

#End Region

    ''' <summary>
    ''' One handler serves both option buttons, so the custom path controls are visible exactly when
    ''' the custom folder option is checked.
    ''' </summary>
    Private Sub optCaseFolder_CheckedChanged(sender As Object, e As EventArgs) Handles optCustomCaseFolder.CheckedChanged, optDefaultCaseFolder.CheckedChanged
        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked
    End Sub

    Private Sub txtCustomCaseFolder_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Using theDialog As New System.Windows.Forms.FolderBrowserDialog
            theDialog.Description = "Select the folder where you'd like to have BranoBex save your documents."
            If theDialog.ShowDialog = DialogResult.OK Then
                ' And evaluates both conditions; an empty or nonexistent path leaves the current
                ' text unchanged.
                If theDialog.SelectedPath.Length > 0 And My.Computer.FileSystem.DirectoryExists(theDialog.SelectedPath) Then
                    Me.txtCustomCaseFolder.Text = theDialog.SelectedPath
                End If
            End If
        End Using

    End Sub

    Private Sub frmFLDivorce_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only closes the user starts are prompted; m_cancelClicked skips the prompt, for example
        ' after the user has already chosen to discard the case.
        If e.CloseReason = CloseReason.UserClosing And Not m_cancelClicked Then
            ' A Nothing Tag means a new case (see Load), which gets the three-way discard, save or
            ' stay dialog.
            If Me.Tag Is Nothing Then
                Dim responseFromExitWizard As DialogResult
                Using theDialog As New dlgConfirmExit
                    responseFromExitWizard = theDialog.ShowDialog()
                End Using

                ' No discards the case: a failed delete is logged and reported, but the form still
                ' closes.
                If responseFromExitWizard = DialogResult.No Then
                    Try
                        Me.m_case.Delete()
                    Catch ex As Exception
                        My.Application.Log.WriteException(ex)
                        XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    m_cancelClicked = True
                ElseIf responseFromExitWizard = DialogResult.Yes Then
                    'Save the current case and close the wizard.
                    Try
                        Me.SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' A failed save keeps the form open so the user can retry, and Exit Sub
                        ' skips folder creation.
                        e.Cancel = True
                        Exit Sub
                    End Try
                    ' Runs only after a successful save; a nonzero index is taken to mean the case has a
                    ' stored record to build the default folder for.
                    If Me.optDefaultCaseFolder.Checked And Me.m_case.index <> 0 Then
                        Me.CreateDefaultCaseFolder()
                    End If
                Else
                    ' Any other answer, such as cancel, keeps the wizard open.
                    e.Cancel = True
                End If
            Else
                ' When editing an existing case, the user only confirms the exit; nothing is saved
                ' or deleted here.
                Dim theResponse As DialogResult = XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                If theResponse <> Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub frmFLDivorce_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both list views start out sorted by their first column.
        Me.childListViewSorter.SortColumn = 0
        Me.lstChildren.ListViewItemSorter = Me.childListViewSorter

        Me.partyListViewSorter.SortColumn = 0
        Me.lstParties.ListViewItemSorter = Me.partyListViewSorter

        Me.LoadMyAttorneys()
        Me.LoadChildBirthStateList()
        Me.LoadPlaceOfMarriageStateList()

        If Me.Tag IsNot Nothing Then
            ' A Tag of any other type leaves m_case as it is and also skips the new-case defaults
            ' below.
            If TypeOf Me.Tag Is BranoBexDB.TLCase Then
                Me.m_case = Me.Tag
                ' "&&" shows a literal ampersand and "&N" makes N the access key, so the button
                ' reads "Save & Next >".
                Me.CaseWizard.NextText = "Save && &Next >"
                Me.Text = "Edit Case - " & Me.m_case.caseName
            End If
        Else
            ' A new case is always set up as Florida family law.
            Me.m_case.state = "FL"
            Me.m_case.stateFull = "Florida"
            Me.m_case.aop = "Family Law"
        End If
    End Sub

    Private Sub SaveParty()
        ' Position is required, so the empty-position branch further down is not reached after
        ' this check.
        If Not Me.optPetitioner.Checked And Not Me.optRespondent.Checked Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Selection Required"
            tipWizard.Show("You must select whether this party is a petitioner or respondent" & vbCrLf & "in this case before you can save.", Me.optPetitioner, 1)
            tipWizard.Show("You must select whether this party is a petitioner or respondent" & vbCrLf & "in this case before you can save.", Me.optPetitioner, 5000)
            Exit Sub
        End If
        If Me.txtName.Text.Length = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You need to enter at least a name for the party before you can save.", Me.txtName, 1)
            tipWizard.Show("You need to enter at least a name for the party before you can save.", Me.txtName, 5000)
            Exit Sub
        End If

        ' Gender is stored as a code: "0" for female, "1" for male, and "2" when neither is
        ' checked.
        If Me.optFemale.Checked Then
            Me.m_currentParty.gender = "0"
        ElseIf Me.optMale.Checked Then
            Me.m_currentParty.gender = "1"
        Else
            Me.m_currentParty.gender = "2"
        End If
        If Me.optPetitioner.Checked Then
            Me.m_currentParty.positionInCase = "Petitioner"
        ElseIf optRespondent.Checked Then
            Me.m_currentParty.positionInCase = "Respondent"
        Else
            Me.m_currentParty.positionInCase = String.Empty
        End If
        ' The date of birth is taken as the control's display text, not as a date value.
        Me.m_currentParty.dob = Me.dtDOB.Text
        Me.m_currentParty.caseReference = Me.m_case.index
        Try
            ' If the save fails, the method stops and keeps the current party and its fields, so
            ' the user can correct them and save again.
            Me.m_currentParty.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the party: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        ' custom5 holds the attorney value checked against the firm; opposing counsel is recorded
        ' only for attorneys outside it.
        If Not Attorney.IsAttorneyInMyFirm(Me.m_currentParty.custom5) Then
            Dim newOC As Global.BranoBexDB.Divorce.Common.OpposingCounsel = Global.BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(Me.m_currentParty.custom5)
            newOC.case_id = Me.m_case.index
            ' The party id is read after the party has been saved, so the counsel record links to
            ' the stored party.
            newOC.client_id = Me.m_currentParty.id
            Try
                newOC.Save()
            Catch ex As Exception
                ' A counsel save failure is only reported; the party stays saved and the rest of
                ' the method still runs.
                XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' The conflict check runs only when an SSN is present, so a party entered with a name
        ' alone is never checked.
        If Me.m_currentParty.ssn.Length > 0 Then
            Me.DoConflictCheck(m_currentParty.ssn, Me.m_currentParty.fullName, Me.m_case.index)
        End If
        Me.RefreshPartiesList()
        ' After the list is refreshed, a fresh blank party replaces the saved one and is bound to
        ' the fields.
        Me.m_currentParty = New Divorce.Common.Party
        Me.BindPartyFields()
        Me.ShowParty()
        ' The flag is cleared after binding and display, so the new blank party starts out marked
        ' unchanged.
        Me.m_currentParty.hasChanged = False
    End Sub

End Class
