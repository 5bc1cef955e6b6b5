' Runs the Connecticut divorce case wizard's load and close steps and saves the party being
' edited. On load, the form either adopts a TLCase passed in its Tag for editing or stamps state
' and practice-area defaults onto the new case. A user close of a new case asks whether to keep
' it: No deletes the temporary case, Yes saves it and may create the default case folder, and any
' other answer cancels the close. A user close of an edited case only asks for a yes/no
' confirmation. SaveParty validates the party, saves it, records opposing counsel, runs a conflict
' check when an SSN is present, and resets the editor to a blank party.
Option Strict On

Imports System.ComponentModel
Imports System.Reflection
Imports BranoBexDB
Imports BranoBexDB.Attorney
Imports TLAccount = BranoBexDB.Account
Imports TLDatabase = BranoBexDB.TL2Database

Partial Public Class frmCTDivorce

    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Looks up other parties sharing this SSN or name, excluding this case, and lists them in a
    ''' modal dialog. An empty result shows nothing.
    ''' </summary>
    Private Sub DoConflictCheck(ByVal theSSN As String, ByVal theName As String, ByVal thisCaseID As Integer)
        Dim partiesFound As New ArrayList
        ' The returned list replaces the ArrayList created on the line above, so that one is never
        ' used.
        partiesFound = TLDatabase.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)
        If partiesFound.Count > 0 Then
            Using conflictsDLG As New dlgConflicts
                Dim items As New List(Of ListViewItem)
                ' Each entry is cast to String by the For Each and becomes one row.
                For Each partyName As String In partiesFound
                    Dim thisParty As New ListViewItem
                    thisParty.Text = partyName
                    items.Add(thisParty)
                Next
                conflictsDLG.lstConflicts.Items.AddRange(items.ToArray)
                ' Columns are sized to their content when rows exist, otherwise to their header
                ' text.
                For Each thisColumn As ColumnHeader In conflictsDLG.lstConflicts.Columns
                    If conflictsDLG.lstConflicts.Items.Count = 0 Then
                        thisColumn.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        thisColumn.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If
                Next
                ' Sorting follows the list view's own Sorting setting.
                conflictsDLG.lstConflicts.Sort()
                conflictsDLG.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName
                conflictsDLG.ShowDialog()
            End Using
        End If
    End Sub


    ''' <summary>
    ''' One handler serves both radio buttons. The custom folder label and box are visible only
    ''' while the custom option is checked.
    ''' </summary>
    Private Sub optCaseFolder_CheckedChanged(sender As Object, e As EventArgs) Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged
        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked
    End Sub

    Private Sub txtCustomCaseFolder_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Name)
        Using fbd As New FolderBrowserDialog
            fbd.Description = "Select the folder where you'd like to have BranoBex save your documents."
            Dim result As DialogResult = fbd.ShowDialog()
            ' The box changes only for OK with a non-empty path that exists as a directory. Any
            ' other choice leaves the previous text in place.
            If (result = DialogResult.OK) AndAlso ((fbd.SelectedPath.Length > 0) And (My.Computer.FileSystem.DirectoryExists(fbd.SelectedPath))) Then
                txtCustomCaseFolder.Text = fbd.SelectedPath
            End If
        End Using
    End Sub

    Private Sub frmCTDivorce_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only user-initiated closes are questioned. Closes from code or the system pass straight
        ' through. After the discard path sets m_cancelClicked, later user closes also skip every
        ' prompt.
        If (e.CloseReason = CloseReason.UserClosing) And (m_cancelClicked = False) Then
            ' A Nothing Tag marks a new case, matching how Load chooses between editing and
            ' defaults.
            If Me.Tag Is Nothing Then
                Dim mRes As DialogResult
                Using confirmExitDlg As New dlgConfirmExit
                    mRes = confirmExitDlg.ShowDialog()
                End Using
                If mRes = Windows.Forms.DialogResult.No Then
                    Try
                        ' No means discard, so the temporarily saved case is deleted. A failed
                        ' delete is logged and reported, but the form still closes.
                        m_case.Delete()
                    Catch ex As Exception
                        My.Application.Log.WriteException(ex)
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbNewLine _
                                         & vbNewLine _
                                         & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    m_cancelClicked = True
                    Exit Sub
                ElseIf mRes = Windows.Forms.DialogResult.Yes Then
                    Try
                        ' Yes saves before closing.
                        SaveCase()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine _
                                         & vbNewLine _
                                         & ex.Message & vbNewLine _
                                         & vbNewLine _
                                         & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End Try
                    ' A failed save keeps the wizard open. The default folder is made
                    ' only when the case has a nonzero index.
                    If (optDefaultCaseFolder.Checked = True) And (m_case.index <> 0) Then
                        CreateDefaultCaseFolder()
                    End If
                Else
                    ' Any answer other than Yes or No, such as Cancel, aborts the close.
                    e.Cancel = True
                    Exit Sub
                End If
            ElseIf Windows.Forms.DialogResult.Yes <> DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question) Then
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    Private Sub frmCTDivorce_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both list views start out sorted on their first column through their sorter objects.
        childListViewSorter.SortColumn = 0
        lstChildren.ListViewItemSorter = childListViewSorter
        partyListViewSorter.SortColumn = 0
        lstParties.ListViewItemSorter = partyListViewSorter
        LoadMyAttorneys()
        LoadChildBirthStateList()
        LoadPlaceOfMarriageStateList()
        ' A Tag that is set but is not a TLCase leaves m_case untouched and without the new-case
        ' defaults.
        If (Me.Tag Is Nothing) = False Then
            If TypeOf Me.Tag Is TLCase Then
                m_case = CType(Me.Tag, TLCase)
                ' In the button text, "&&" shows a literal ampersand and "&N" makes N the keyboard
                ' mnemonic.
                Me.CaseWizard.NextText = "Save && &Next >"
                Me.Text = "Edit Case - " & m_case.caseName
            End If
        Else
            'new case object
            With m_case
                ' A new case is always created as Connecticut family law.
                .state = "CT"
                .stateFull = "Connecticut"
                .aop = "Family Law"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Validates the plaintiff/defendant choice and the name, showing a five-second tooltip at the
    ''' offending control and returning before anything is saved.
    ''' </summary>
    Private Sub SaveParty()
        'save the info in the currentComplaintant and reload the complainants listview
        If (optPlaintiff.Checked = False) And (optDefendant.Checked = False) Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Selection Required"
            tipWizard.Show("You must select whether this party is a plaintiff or defendant" & vbNewLine & "in this case before you can save.", optPlaintiff, 1)
            tipWizard.Show("You must select whether this party is a plaintiff or defendant" & vbNewLine & "in this case before you can save.", optPlaintiff, 5000)
            Exit Sub
        End If
        If txtName.Text.Length = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You need to enter at least a name for the party before you can save.", txtName, 1)
            tipWizard.Show("You need to enter at least a name for the party before you can save.", txtName, 5000)
            Exit Sub
        End If
        ' Gender is stored as a code: female "0", male "1", and neither selected "2".
        If optFemale.Checked = True Then
            m_currentParty.gender = "0"
        ElseIf optMale.Checked = True Then
            m_currentParty.gender = "1"
        Else
            m_currentParty.gender = "2"
        End If
        If optPlaintiff.Checked = True Then
            m_currentParty.positionInCase = "Plaintiff"
        ElseIf optDefendant.Checked = True Then
            m_currentParty.positionInCase = "Defendant"
        Else
            m_currentParty.positionInCase = String.Empty
        End If
        ' The birth date is stored as the date control's display text.
        m_currentParty.dob = dtDOB.Text
        ' Links the party to the case through the case index.
        m_currentParty.caseReference = m_case.index
        Try
            m_currentParty.Save()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine _
                                         & vbNewLine _
                                         & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' A failed save returns early, so counsel, the conflict check and the reset are
            ' skipped and the entered data stays on screen.
            Exit Sub
        End Try
        'add the attorney, even if it's the Defendant's
        Dim opposingCounsel As BranoBexDB.Divorce.Common.OpposingCounsel
        ' custom5 holds the party's attorney identifier. Counsel is saved against this case and
        ' party only when that attorney is outside the firm, whichever side the party is on. An
        ' attorney save failure is reported, but the method carries on.
        If BranoBexDB.Attorney.IsAttorneyInMyFirm(m_currentParty.custom5) = False Then
            opposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_currentParty.custom5)
            With opposingCounsel
                .case_id = CInt(m_case.index)
                .client_id = CInt(m_currentParty.id)
                Try
                    .Save()
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbNewLine _
                                         & vbNewLine _
                                         & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    'but continue on . . . 
                End Try
            End With
        End If
        ' The conflict check runs only when an SSN was entered, and it also searches by the
        ' party's full name.
        If m_currentParty.ssn.Length > 0 Then
            DoConflictCheck(m_currentParty.ssn, m_currentParty.fullName, CInt(m_case.index))
        End If
        'add the current Complainant to the list
        RefreshPartiesList()
        ' Starts a fresh party and binds it to the fields. hasChanged is cleared after binding so
        ' the blank party does not count as modified.
        m_currentParty = New BranoBexDB.Divorce.Common.Party
        BindPartyFields()
        ShowParty()
        m_currentParty.hasChanged = False
    End Sub


End Class
