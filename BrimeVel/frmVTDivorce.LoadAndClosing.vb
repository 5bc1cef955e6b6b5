' Sets up a divorce case wizard form on load, asks what to do with the case when the user closes
' it, and saves the party and child entries edited on its pages. On load the form either starts a
' new case stamped as Vermont family law or, when Tag holds a TLCase, edits that case; a Nothing
' Tag is also what closing uses to tell a new case apart. SaveParty and SaveChild validate input,
' copy control values onto the shared m_currentParty or m_currentChild, save them with
' m_case.index as the case reference, run DoConflictCheck, then replace the current object with a
' fresh one and rebind the fields. The folder option handlers show and fill the custom path box,
' while closing checks the default folder option before creating a folder.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Partial Public Class frmVTDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shows a dialog listing each entry CheckForConflictsOfInterest returns for the SSN, name and
    ''' case id; when the list is empty no dialog appears at all.
    ''' </summary>
    Private Sub DoConflictCheck(theSSN As String, theName As String, thisCaseID As Integer)
        Dim tList As New ArrayList
        tList = BranoBexDB.TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)

        If tList.Count > 0 Then


            Using dlg As New dlgConflicts
                Dim s As New List(Of ListViewItem)
                ' Each entry is cast to String as it is read, so the list is expected to hold only
                ' strings.
                For Each c As String In tList
                    Dim l As New ListViewItem
                    l.Text = c
                    s.Add(l)
                Next
                dlg.lstConflicts.Items.AddRange(s.ToArray)
                ' Items were just added from a non-empty list, so each column here sizes to its
                ' content; the header-size branch covers a list with no items.
                For Each col As ColumnHeader In dlg.lstConflicts.Columns
                    If dlg.lstConflicts.Items.Count = 0 Then
                        col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If

                Next
                dlg.lstConflicts.Sort()
                dlg.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName
                dlg.ShowDialog()
            End Using

        End If

    End Sub

    ''' <summary>
    ''' One handler serves both radio options, so the custom path label and box stay visible exactly
    ''' while the custom option is checked.
    ''' </summary>
    Private Sub optCaseFolder_CheckedChanged(sender As Object, e As EventArgs) Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged

        Me.lblCustomCaseFolder.Visible = Me.optCustomCaseFolder.Checked
        Me.txtCustomCaseFolder.Visible = Me.optCustomCaseFolder.Checked


    End Sub

    Private Sub txtCustomCaseFolder_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Using fDialog As New FolderBrowserDialog
            fDialog.Description = "Select the folder where you'd like to have TurboLaw save your documents."

            If fDialog.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                ' A path is taken only when it is non-empty and exists; cancelling the browser or
                ' picking nothing leaves the current text unchanged.
                If fDialog.SelectedPath.Length > 0 And My.Computer.FileSystem.DirectoryExists(fDialog.SelectedPath) Then

                    Me.txtCustomCaseFolder.Text = fDialog.SelectedPath

                End If
            End If
        End Using

    End Sub

    Private Sub frmVTDivorce_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only a user-initiated close not already marked through m_cancelClicked is intercepted;
        ' closes for any other reason pass straight through.
        If e.CloseReason = CloseReason.UserClosing And Not m_cancelClicked Then
            ' Tag is Nothing for a new case, set up in Load. Here No discards the temporarily
            ' saved case, Yes saves it, and any other dialog result cancels the close.
            If Me.Tag Is Nothing Then
                Dim r As DialogResult
                Using dlg As New dlgConfirmExit
                    r = dlg.ShowDialog
                End Using

                If r = System.Windows.Forms.DialogResult.No Then
                    Try
                        m_case.Delete()
                    Catch ex As Exception
                        My.Application.Log.WriteException(ex)
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' Marking the close as handled means a later FormClosing for this form skips
                    ' the prompt.
                    m_cancelClicked = True
                ElseIf r = System.Windows.Forms.DialogResult.Yes Then
                    Try
                        SaveCase()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Cancelling keeps the form open so the user does not lose the data that
                        ' failed to save.
                        e.Cancel = True
                        Return
                    End Try

                    ' Runs only when SaveCase did not throw. A nonzero index is the only guard that the case
                    ' has a record to make a folder for.
                    If Me.optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                        CreateDefaultCaseFolder()
                    End If
                Else
                    e.Cancel = True
                    Return
                End If
            Else
                ' An existing case only gets a yes/no confirmation; nothing is saved or deleted on
                ' this path.
                If DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> System.Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                End If
            End If

        End If
    End Sub

    Private Sub frmVTDivorce_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both lists sort on their first column, and the sorters are attached before any items are
        ' loaded.
        Me.childListViewSorter.SortColumn = 0
        Me.lstChildren.ListViewItemSorter = Me.childListViewSorter

        Me.partyListViewSorter.SortColumn = 0
        Me.lstParties.ListViewItemSorter = Me.partyListViewSorter

        LoadMyAttorneys()
        LoadChildBirthStateList()
        LoadPlaceOfMarriageStateList()

        ' A new case starts with fixed state and area-of-practice values; an edited case keeps its
        ' own.
        If Me.Tag Is Nothing Then
            m_case.state = "VT"
            m_case.stateFull = "Vermont"
            m_case.aop = "Family Law"
        Else
            If TypeOf Me.Tag Is BranoBexDB.TLCase Then
                m_case = DirectCast(Me.Tag, BranoBexDB.TLCase)
                ' In the button text "&&" shows a literal ampersand and "&N" makes N the access
                ' key, so edit mode reads "Save & Next >".
                Me.CaseWizard.NextText = "Save && &Next >"
                Me.Text = "Edit Case - " & m_case.caseName
            End If
        End If
    End Sub

    Private Sub SaveParty()

        ' Validation stops the save before any field is copied, showing the tip on the control
        ' that needs attention.
        If Not Me.optPlaintiff.Checked And Not Me.optDefendant.Checked Then
            Me.tipWizard.ToolTipIcon = ToolTipIcon.Info
            Me.tipWizard.ToolTipTitle = "Selection Required"

            Me.tipWizard.Show("You must select whether this party is a plaintiff or defendant" & vbCrLf &
                              "in this case before you can save.", Me.optPlaintiff, 1)
            Me.tipWizard.Show("You must select whether this party is a plaintiff or defendant" & vbCrLf &
                              "in this case before you can save.", Me.optPlaintiff, 5000)
            Return
        End If

        If Me.txtName.Text.Length = 0 Then
            Me.tipWizard.ToolTipIcon = ToolTipIcon.Info
            Me.tipWizard.ToolTipTitle = "Name Required"
            Me.tipWizard.Show("You need to enter at least a name for the party before you can save.", Me.txtName, 1)
            Me.tipWizard.Show("You need to enter at least a name for the party before you can save.", Me.txtName, 5000)

            Return
        End If

        ' Party gender is coded "0" for female, "1" for male and "2" when neither is checked;
        ' children use "-1" for that last case.
        If Me.optFemale.Checked Then
            m_currentParty.gender = "0"
        ElseIf Me.optMale.Checked Then
            m_currentParty.gender = "1"
        Else
            m_currentParty.gender = "2"
        End If

        If Me.optPlaintiff.Checked Then
            m_currentParty.positionInCase = "Plaintiff"
        ElseIf Me.optDefendant.Checked Then
            m_currentParty.positionInCase = "Defendant"
        Else
            m_currentParty.positionInCase = String.Empty
        End If
        m_currentParty.dob = Me.dtDOB.Text

        ' The party is linked to its case through the case index, so the case record's index must
        ' already be set.
        m_currentParty.caseReference = m_case.index

        ' A failed save returns early, skipping the attorney, conflict check and reset, so the
        ' entered data stays on screen.
        Try
            m_currentParty.Save()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the party: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try


        ' custom5 holds the party's attorney key; an attorney outside the firm is saved as
        ' opposing counsel tied to this case and to the party id read after the party save.
        If Not BranoBexDB.Attorney.IsAttorneyInMyFirm(m_currentParty.custom5) Then
            Dim tOC As BranoBexDB.Divorce.Common.OpposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_currentParty.custom5)
            tOC.case_id = CInt(m_case.index)
            tOC.client_id = CInt(m_currentParty.id)
            Try
                tOC.Save()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If


        ' Parties get a conflict check only when an SSN was entered.
        If m_currentParty.ssn.Length > 0 Then
            Me.DoConflictCheck(m_currentParty.ssn, m_currentParty.fullName, CInt(m_case.index))
        End If


        ' After a successful save the list is refreshed and the form switches to a blank party.
        RefreshPartiesList()
        m_currentParty = New BranoBexDB.Divorce.Common.Party
        BindPartyFields()
        ShowParty()
        ' The flag is cleared after binding and showing, so the blank party does not count as
        ' edited.
        m_currentParty.hasChanged = False
    End Sub

    Private Sub SaveChild()


        If Me.txtChildName.Text.Length = 0 Then
            Me.tipWizard.ToolTipIcon = ToolTipIcon.Info
            Me.tipWizard.ToolTipTitle = "Name Required"
            Me.tipWizard.Show("You need to enter at least a name for the child before you can save.", Me.txtChildName, 1)
            Me.tipWizard.Show("You need to enter at least a name for the child before you can save.", Me.txtChildName, 5000)

            Return
        End If


        If Me.optChildFemale.Checked Then
            m_currentChild.gender = "0"
        ElseIf Me.optChildMale.Checked Then
            m_currentChild.gender = "1"
        Else
            m_currentChild.gender = "-1"
        End If

        m_currentChild.dob = Me.dtChildDOB.Text
        If Me.cmbChildBirthState.SelectedItem Is Nothing Then
            m_currentChild.stateOfBirth = String.Empty
            m_currentChild.stateOfBirthFull = String.Empty
        Else
            m_currentChild.stateOfBirth = CStr(Me.cmbChildBirthState.SelectedItem)
            ' When the lookup returns an empty name the abbreviation itself is stored, for example
            ' "VT" stands in for its full name.
            m_currentChild.stateOfBirthFull = BranoBexDB.TL2Database.GetFullStateName(m_currentChild.stateOfBirth)
            If m_currentChild.stateOfBirthFull.Length = 0 Then
                m_currentChild.stateOfBirthFull = m_currentChild.stateOfBirth
            End If
        End If

        m_currentChild.CommonBirth = Me.chkCommonChild.Checked

        ' Parent references are party ids, or 0 when the combo holds no Party.
        If TypeOf Me.cmbBirthFather.SelectedItem Is BranoBexDB.Divorce.Common.Party Then
            m_currentChild.bfRef = DirectCast(Me.cmbBirthFather.SelectedItem, BranoBexDB.Divorce.Common.Party).id
        Else
            m_currentChild.bfRef = 0
        End If

        If TypeOf Me.cmbBirthMother.SelectedItem Is BranoBexDB.Divorce.Common.Party Then
            m_currentChild.mRef = DirectCast(Me.cmbBirthMother.SelectedItem, BranoBexDB.Divorce.Common.Party).id
        Else
            m_currentChild.mRef = 0
        End If

        m_currentChild.AdultDependent = Me.chkAdultDependant.Checked

        m_currentChild.caseReference = m_case.index
        ' On failure the child is not reset, so the user can correct and retry.
        Try
            m_currentChild.Save()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the child: " & vbCrLf & vbCrLf & ex.Message, "Error Saving Child", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End Try


        Me.RefreshChildList()

        ' Unlike parties, children are checked for conflicts whether or not an SSN is present.
        Me.DoConflictCheck(m_currentChild.ssn, m_currentChild.fullName, CInt(m_case.index))

        m_currentChild = New BranoBexDB.Divorce.Common.Child
        ' The parent combos are cleared before binding so the new child does not inherit the
        ' previous child's parents.
        Me.cmbBirthFather.SelectedItem = Nothing
        Me.cmbBirthMother.SelectedItem = Nothing
        BindChildFields()
        ShowChild()

    End Sub

End Class
