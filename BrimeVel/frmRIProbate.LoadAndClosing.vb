' Runs the Rhode Island probate case wizard's load and close handling and saves the party being
' edited. Load sets up the list sorters and either takes a case passed in Tag (edit mode) or
' presets the state and area of practice for a new case. When the user closes a new case, a dialog
' decides whether the case is deleted, saved (with an optional default folder) or kept open.
' SaveParty checks the editor fields, writes party records per checked role, links outside
' attorneys, runs a name conflict check, then resets the editor. m_case, m_currentParty and
' m_cancelClicked are shared across these handlers.
Imports System.Runtime.InteropServices
Imports BranoBexDB
Imports BranoBexDB.Probate.Common
Imports BranoBexDB.TL2Database

Partial Public Class frmRIProbate
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Shows the conflicts dialog only when CheckForConflictsOfInterest returns at least one entry;
    ''' each returned string becomes one list row.
    ''' </summary>
    Private Sub DoConflictCheck(ByVal theSSN As String, ByVal theName As String, ByVal thisCaseID As Integer)
        Dim theConflicts As New ArrayList

        theConflicts = CheckForConflictsOfInterest(theSSN, theName, thisCaseID)

        If theConflicts.Count > 0 Then
            Using f As New dlgConflicts
                Dim conflictItems As New List(Of ListViewItem)

                For Each theConflict As String In theConflicts
                    Dim thisConflict As New ListViewItem
                    thisConflict.Text = theConflict
                    conflictItems.Add(thisConflict)
                Next

                ' All rows are added in one call before the columns are sized, so content-based
                ' widths take every row into account.
                f.lstConflicts.Items.AddRange(conflictItems.ToArray)
                For Each col As ColumnHeader In f.lstConflicts.Columns
                    If f.lstConflicts.Items.Count = 0 Then
                        col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If
                Next
                f.lstConflicts.Sort()
                f.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName
                f.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' One handler serves both radio buttons, so the custom folder label and box are shown only
    ''' while the custom option is checked.
    ''' </summary>
    Private Sub optCaseFolder_CheckedChanged(sender As Object, e As EventArgs) Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged
        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked
    End Sub

    Private Sub txtCustomCaseFolder_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        Using myFolderDialog As New FolderBrowserDialog
            myFolderDialog.Description = "Select the folder where you'd like to have BranoBex save your documents."
            If myFolderDialog.ShowDialog = DialogResult.OK Then
                ' A path is taken only if it is non-empty and exists on disk; otherwise the box
                ' keeps its previous text.
                If myFolderDialog.SelectedPath.Length > 0 And My.Computer.FileSystem.DirectoryExists(myFolderDialog.SelectedPath) Then txtCustomCaseFolder.Text = myFolderDialog.SelectedPath
            End If
        End Using
    End Sub

    Private Sub frmRIProbate_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only closes started by the user are questioned, and only before m_cancelClicked is set;
        ' any other close reason passes straight through.
        If e.CloseReason = CloseReason.UserClosing And Not m_cancelClicked Then
            ' A Nothing Tag means a new case, as in the Load handler; an edited case only gets the
            ' yes/no confirmation below.
            If Me.Tag Is Nothing Then
                Dim res As DialogResult
                Using f As New dlgConfirmExit
                    res = f.ShowDialog
                End Using
                If res = DialogResult.No Then
                    Try
                        ' A failed delete is logged and reported, but the form still closes.
                        m_case.Delete() 'fire & forget
                    Catch ex As Exception
                        My.Application.Log.WriteException(ex)
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & ControlChars.NewLine & ControlChars.NewLine & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    ' Setting the flag makes any later user close skip all of these prompts.
                    m_cancelClicked = True
                    Exit Sub
                ElseIf res = DialogResult.Yes Then
                    Try
                        SaveCase()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" & ControlChars.NewLine & ControlChars.NewLine & ex.Message & ControlChars.NewLine & ControlChars.NewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' A failed save cancels the close so the user stays in the wizard with the
                        ' data still entered.
                        e.Cancel = True
                        Exit Sub
                    End Try
                    ' Runs only if SaveCase did not throw. A nonzero index is taken to mean the case
                    ' reached the database, so the folder is only created for a saved case.
                    If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                        CreateDefaultCaseFolder()

                    End If
                Else
                    ' Any other dialog result, such as Cancel, keeps the wizard open.
                    e.Cancel = True
                    Exit Sub
                End If

            Else
                ' Edit mode: the close goes ahead only on an explicit Yes.
                If DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If

        End If
    End Sub

    Private Sub frmRIProbate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Both lists start out sorted by their first column.
        myListViewSorter.SortColumn = 0
        lstParties.ListViewItemSorter = myListViewSorter 'setup the listview sorter
        caseNumberListViewSorter.SortColumn = 0
        lstCaseFileNumbers.ListViewItemSorter = caseNumberListViewSorter

        LoadMyAttorneys()
        ' get the default prepared by
        If Not Me.Tag Is Nothing Then
            ' A Tag that is not a TLCase leaves m_case as it is and applies none of the new-case
            ' presets.
            If TypeOf Me.Tag Is BranoBexDB.TLCase Then
                m_case = Me.Tag
                ' The doubled ampersand shows a literal "&", while "&N" makes N the access key.
                Me.CaseWizard.NextText = "Save && &Next >"
                Me.Text = "Edit Case - " & m_case.caseName
            End If
        Else
            ' A new case is preset to Rhode Island probate.
            m_case.state = "RI"
            m_case.stateFull = "Rhode Island"
            m_case.aop = "Probate Law"
        End If
    End Sub

    Private Sub SaveParty()
        'confirm
        If cmbPartyTypes.Properties.Items.GetCheckedValues.Count = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Selection Required"
            tipWizard.Show("You must select what this party's role in this case is before" & vbNewLine & "you can save.", cmbPartyTypes, 1)
            tipWizard.Show("You must select what this party's role in this case is before" & vbNewLine & "you can save.", cmbPartyTypes, 5000)
            Exit Sub
        End If

        If cmbName.Text.Length = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You need to enter at least a name for the party before you can save.", cmbName, 1)
            tipWizard.Show("You need to enter at least a name for the party before you can save.", cmbName, 5000)
            Exit Sub
        End If

        'the value portion of the items collection is the parties pType -- this needs to be bound as a "value member" for the comboedit
        If grpPartyGender.Visible = True Then
            If optFemale.Checked = True Then
                m_currentParty.gender = "0"
            ElseIf optMale.Checked = True Then
                m_currentParty.gender = "1"
            Else
                m_currentParty.gender = "-1"
            End If
        End If


        ' Dates are copied as display text, and only from visible pickers; hidden pickers leave
        ' the party's earlier values untouched.
        If dtDOB.Visible = True Then m_currentParty.dob = dtDOB.Text
        If dtDOD.Visible = True Then m_currentParty.dod = dtDOD.Text
        If dtDOW.Visible = True Then m_currentParty.dow = dtDOW.Text

        m_currentParty.cReference = m_case.index

        Dim partyDeleted As Boolean = False
        ' An id of 0 takes the new-party path: SaveAsNew is called on the same object once per
        ' checked role, with pType switched before each call. A failure stops the loop; roles
        ' saved earlier stay saved, and the attorney, conflict and refresh steps are skipped.
        If m_currentParty.id = 0 Then
            For Each itm As DevExpress.XtraEditors.Controls.CheckedListBoxItem In cmbPartyTypes.Properties.Items
                If itm.CheckState = CheckState.Checked Then
                    m_currentParty.pType = itm.Value
                    Try
                        m_currentParty.SaveAsNew()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine & vbNewLine & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                End If
            Next
        Else
            ' For an existing party, m_currentParty stands for one role (its pType). The matching
            ' item is kept with Save or removed with Delete, and every other checked item gets a
            ' shallow copy saved as a new record. For example, with pType A, unchecking A and
            ' checking B deletes A, saves a copy as B, links the attorney through the copy, and
            ' skips the final attorney block.
            For Each itm As DevExpress.XtraEditors.Controls.CheckedListBoxItem In cmbPartyTypes.Properties.Items
                If itm.Value = m_currentParty.pType Then
                    'this is one of our unchanged roles
                    If itm.CheckState = CheckState.Checked Then
                        'the user left the role checked, so just simply save the nparty obj
                        Try
                            m_currentParty.Save()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine & vbNewLine & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                    Else
                        ' user has unchecked this role, so delete it for this party
                        'try to delete this party
                        Try
                            m_currentParty.Delete()
                            partyDeleted = True
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem updating the party: " & vbNewLine & vbNewLine & ex.Message, "Error Updating Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                    End If

                Else
                    'this role is not currently assigned to this party in the database, but may have been added by the user in cmb
                    If itm.CheckState = CheckState.Checked Then
                        'user selected to add this role
                        Dim theNewParty = m_currentParty.ShallowCopy
                        theNewParty.pType = itm.Value
                        Try
                            theNewParty.SaveAsNew()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine & vbNewLine & ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try

                        'do we need to save the attorney
                        If Not BranoBexDB.Attorney.IsAttorneyInMyFirm(theNewParty.aRef) Then
                            Dim thisAtt = BranoBexDB.Probate.Common.Attorney.GetAttorney(theNewParty.aRef)
                            thisAtt.case_id = m_case.index
                            thisAtt.client_id = theNewParty.id

                            Try
                                thisAtt.Save()
                            Catch ex As Exception
                                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbNewLine & vbNewLine & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If

                    End If
                End If
            Next
        End If
        ' Skipped when the party's own role was deleted, because there is then no record of it to
        ' link the attorney to.
        If Not partyDeleted AndAlso Not BranoBexDB.Attorney.IsAttorneyInMyFirm(m_currentParty.aRef) Then
            Dim thisAtt = BranoBexDB.Probate.Common.Attorney.GetAttorney(m_currentParty.aRef)
            thisAtt.case_id = m_case.index
            thisAtt.client_id = m_currentParty.id

            Try
                thisAtt.Save()
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbNewLine & vbNewLine & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If

        ' The conflict check uses the name alone, with an empty SSN.
        DoConflictCheck("", m_currentParty.fml, m_case.index)

        RefreshPartiesList()

        'everything has been saved
        m_currentParty = New Person
        BindPartyFields()
        ShowParty(True)


    End Sub

End Class
