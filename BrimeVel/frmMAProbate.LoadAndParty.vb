Imports DevExpress.XtraEditors

Partial Public Class frmMAProbate
    Inherits DevExpress.XtraEditors.XtraForm

    'The sorter for the Parties listview

    ''' <summary>
    ''' Runs a conflict-of-interest search and shows a dialog only when there are matches. With no
    ''' matches the user sees nothing. SaveParty passes an empty SSN, so matches there come from the
    ''' name alone.
    ''' </summary>
    Private Sub DoConflictCheck(ByVal theSSN As String, ByVal theName As String, ByVal thisCaseID As Integer)
        Dim addItemsList As New ArrayList
        addItemsList = BranoBexDB.TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)

        If addItemsList.Count > 0 Then
            Using conflictDialog As New dlgConflicts
                'we found conflicts - populate the dialog box
                Dim addItems As New List(Of ListViewItem)
                ' Every element of the returned list must be a String, or this loop throws
                ' InvalidCastException.
                For Each itemToAdd As String In addItemsList
                    Dim thisItem As New ListViewItem
                    thisItem.Text = itemToAdd
                    addItems.Add(thisItem)
                Next
                'add all items to the list control
                conflictDialog.lstConflicts.Items.AddRange(addItems.ToArray)
                'resize headers
                For Each column As ColumnHeader In conflictDialog.lstConflicts.Columns
                    If conflictDialog.lstConflicts.Items.Count = 0 Then
                        column.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        ' Each column is sized to its longest conflict entry so no entry is cut
                        ' off.
                        column.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If
                Next
                'sort control
                conflictDialog.lstConflicts.Sort()
                'set header
                conflictDialog.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName
                'show dialog
                conflictDialog.ShowDialog()
            End Using
        End If
    End Sub

    ''' <summary>
    ''' Both options share this handler, so the custom folder label and box are shown only while the
    ''' custom option is checked.
    ''' </summary>
    Private Sub optCaseFolder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged
        'show/hide custom case folder options
        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked
    End Sub

    Private Sub txtCustomCaseFolder_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick
        ' Records that the folder button was used, with the method name and the form name.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Name)
        'user needs to select directory where docs are stored
        Using theDialog As New FolderBrowserDialog
            theDialog.Description = "Select the folder where you'd like to have BranoBex save your documents."
            If theDialog.ShowDialog = DialogResult.OK Then
                'make sure the folder length is greater than 0 (we'd get an error
                'otherwise if the user doesn't select a folder
                If theDialog.SelectedPath.Length > 0 And _
                    My.Computer.FileSystem.DirectoryExists(theDialog.SelectedPath) Then
                    txtCustomCaseFolder.Text = theDialog.SelectedPath
                End If
            End If
        End Using
    End Sub

    Private Sub frmMAProbate_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Only a close started by the user is handled here. m_cancelClicked is set once the case
        ' has been discarded, so a second close event does not prompt again.
        If e.CloseReason = CloseReason.UserClosing And (Me.m_cancelClicked = False) Then
            ' A Tag of Nothing means a new or imported case that was saved to the database as the
            ' wizard went along. A Tag set to a case means an edit, and closing only asks for
            ' confirmation and never deletes anything.
            If Me.Tag Is Nothing Then
                'the user has clicked 'X' to cancel the wizard....prompt if they want to keep saved
                'portions or not
                Dim returnValue As DialogResult
                Using exitDlg As New dlgConfirmExit
                    returnValue = exitDlg.ShowDialog()
                End Using
                ' No discards the case, Yes keeps it, and any other result, such as Cancel, sets
                ' e.Cancel and keeps the wizard open.
                If returnValue = DialogResult.No Then
                    'don't save the case - clean up
                    'delete case temporarily saved to DB
                    Try
                        ' A failed delete is logged and reported, but the wizard still closes.
                        Me.m_case.Delete()
                    Catch ex As Exception
                        'logg error
                        My.Application.Log.WriteException(ex)
                        'report error to user
                        XtraMessageBox.Show("There was a problem deleting the temporarily saved information " & _
                                            "for this case:" & vbNewLine & vbNewLine & _
                                            ex.Message, "Error Deleting Temporary Objects", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    'set cancel clicked property to prevent event validation
                    'from happening more than once
                    Me.m_cancelClicked = True
                    'close wizard
                    Exit Sub
                ElseIf returnValue = DialogResult.Yes Then
                    'save data entered
                    Try
                        ' A failed save is reported and keeps the wizard open.
                        Me.SaveCase()
                    Catch ex As Exception
                        'report error to user
                        XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine & _
                                            ex.Message & vbNewLine & vbNewLine & _
                                            "Your case may not have been fully saved.", "Error Saving Case", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                        Exit Sub
                    End Try
                    'create a care dir for it
                    If Me.optDefaultCaseFolder.Checked And Me.m_case.index <> 0 Then
                        CreateDefaultCaseFolder()
                    End If
                    'close wizard
                    Exit Sub
                Else
                    'don't close the wizard
                    e.Cancel = True
                End If
            Else
                If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", _
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                                        Windows.Forms.DialogResult.Yes Then
                    'close the wizard
                Else
                    'don't close the wizard
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub frmMAProbate_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'set listview sorter
        Me.myListViewSorter.SortColumn = 0
        Me.lstParties.ListViewItemSorter = Me.myListViewSorter

        LoadMyAttorneys()

        ' If Tag holds something other than a TLCase, neither branch runs and m_case keeps
        ' whatever value it had before Load.
        If Me.Tag Is Nothing = False Then
            If TypeOf (Me.Tag) Is BranoBexDB.TLCase Then
                'this is an existing case - they want to edit it
                'store case object
                Me.m_case = CType(Me.Tag, BranoBexDB.TLCase)
                'replace next button with save button
                Me.CaseWizard.NextText = "Save && &Next >"
                'set wizard text
                Me.Text = "Edit Case - " & Me.m_case.caseName
            End If
        Else
            'just IMPORTED a case
            Me.m_case.state = "MA"
            Me.m_case.stateFull = "Massachusetts"
            Me.m_case.aop = "Probate Law"

        End If
    End Sub

    Private Sub SaveParty()
        'verify the party is fully filled out, etc.

        'check if a party type has been checked
        If Me.cmbPartyTypes.Properties.Items.GetCheckedValues().Count = 0 Then
            'show tooltip to let them know that they haven't selected a party type
            Me.tipWizard.ToolTipIcon = ToolTipIcon.Info
            Me.tipWizard.ToolTipTitle = "Selection Required"
            Me.tipWizard.Show("You must select what this party's role in this case is before" & vbNewLine & _
                              "you can save.", Me.cmbPartyTypes, 1)
            ' The 1 ms call comes first and the 5 second call is the one the user reads. Both
            ' calls use the same text.
            Me.tipWizard.Show("You must select what this party's role in this case is before" & vbNewLine & _
                              "you can save.", Me.cmbPartyTypes, 5000)
        ElseIf Me.cmbName.Text.Length = 0 Then
            'the text is empty, so the user hasn't entered anything
            'show tooltip to let them know that they haven't entered a name
            Me.tipWizard.ToolTipIcon = ToolTipIcon.Info
            Me.tipWizard.ToolTipTitle = "Name Required"
            Me.tipWizard.Show("You need to enter at least a name for the party before you can save.", _
                              Me.cmbName, 1)
            Me.tipWizard.Show("You need to enter at least a name for the party before you can save.", _
                              Me.cmbName, 5000)
        Else
            'save party information
            If Me.grpPartyGender.Visible Then
                If Me.optFemale.Checked Then
                    Me.m_currentParty.gender = "0"
                ElseIf Me.optMale.Checked Then
                    Me.m_currentParty.gender = "1"
                Else
                    Me.m_currentParty.gender = "-1"
                End If
            End If

            ' Only fields whose controls are visible are copied. Hidden fields keep whatever value
            ' the party object already had.
            If Me.dtDOB.Visible Then
                ' Dates are stored as the editor's text, so a cleared date is stored as an empty
                ' string. ShowParty uses IsDate to reload them.
                Me.m_currentParty.dob = Me.dtDOB.Text
            End If

            If Me.DecedentDatesGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always Then
                Me.m_currentParty.dod = Me.dtDOD.Text
                Me.m_currentParty.dow = Me.dtDOW.Text
                Me.m_currentParty.doe = Me.dtDOE.Text
                Me.m_currentParty.dowe = Me.dtDOWE.Text
            End If

            ' This links the party to the case, so the case must already have its database index.
            Me.m_currentParty.cReference = Me.m_case.index

            'a checked list box allows more than one choice for a party type,
            'but we have to allow only one choice, so we must duplicate the
            'party object coming into this method for every checked item in
            'the checked list box (which will always be one)
            Dim originalDeleted As Boolean = False
            If (Me.m_currentParty.id = 0) Then
                For Each checkedItem As DevExpress.XtraEditors.Controls.CheckedListBoxItem In Me.cmbPartyTypes.Properties.Items
                    If checkedItem.CheckState = CheckState.Checked Then
                        'new party
                        Me.m_currentParty.pType = checkedItem.Value
                        Try
                            'save changes
                            Me.m_currentParty.SaveAsNew()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine & vbNewLine & _
                                                ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' On any failure, Exit Sub skips the attorney save, the conflict check
                            ' and the form reset, so the entered data stays on screen.
                            Exit Sub
                        End Try
                    End If
                Next
            Else
                'existing party - update
                For Each checkedItem As DevExpress.XtraEditors.Controls.CheckedListBoxItem In Me.cmbPartyTypes.Properties.Items
                    ' This compares each item with the party's stored type. If that type is still
                    ' checked, the record is updated. If it was unchecked, the record is deleted.
                    If checkedItem.Value = Me.m_currentParty.pType Then
                        'the type was previously the checked one
                        If checkedItem.CheckState = CheckState.Checked Then
                            'the type is still the same - user simply modified the other info
                            'save info
                            Try
                                Me.m_currentParty.Save()
                            Catch ex As Exception
                                XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine & vbNewLine & _
                                                    ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Sub
                            End Try
                        Else
                            'the user DESELECTED the original type in favor of a diff. one -
                            'delete the element
                            Try
                                Me.m_currentParty.Delete()
                                originalDeleted = True
                            Catch ex As Exception
                                XtraMessageBox.Show("There was a problem updating the party: " & vbNewLine & vbNewLine & _
                                                    ex.Message, "Error Updating Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Sub
                            End Try
                        End If
                    Else
                        'the type has been changed - 2 possibilities here:
                        'if the new type was previously unchecked, we'll
                        'save a COPY of this party with a diff part type
                        'if the new type was previously checked (i.e. none of
                        'the types are equal, we'll delete the existing party
                        'First, make copy
                        If checkedItem.CheckState = CheckState.Checked Then
                            ' Any other checked type becomes a separate party record, made from a
                            ' copy that carries the new type.
                            Dim tmpParty As BranoBexDB.Probate.Common.Person = Me.m_currentParty.ShallowCopy
                            tmpParty.pType = checkedItem.Value
                            Try
                                ' SaveAsNew must come before the attorney block, because the
                                ' attorney's client_id is taken from the copy's id.
                                tmpParty.SaveAsNew()
                            Catch ex As Exception
                                XtraMessageBox.Show("There was a problem saving the party: " & vbNewLine & vbNewLine & _
                                                    ex.Message, "Error Saving Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                Exit Sub
                            End Try

                            ' Only a case-specific attorney is tied to this case and client.
                            ' Attorneys belonging to the user's own firm are left unchanged.
                            If Not BranoBexDB.Attorney.IsAttorneyInMyFirm(tmpParty.aRef) Then
                                'save attorney (attorney specific to the case and not 'my' permanent attorney
                                Dim theAtty As BranoBexDB.Probate.Common.Attorney = BranoBexDB.Probate.Common.Attorney.GetAttorney(tmpParty.aRef)
                                'set the case id
                                theAtty.case_id = Me.m_case.index
                                theAtty.client_id = tmpParty.id
                                Try
                                    theAtty.Save()
                                Catch ex As Exception
                                    ' A failed attorney save is reported but does not stop the
                                    ' party loop.
                                    XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbNewLine & vbNewLine & _
                                                        ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                                End Try
                            End If
                        End If
                    End If
                Next
            End If


            'Now save the corresponding attorney information, but only if it's a case-specific attorney - make
            'sure that don't save the attorney if it is one of 'my' permanent attorneys (not case specific)
            If Not originalDeleted AndAlso Not BranoBexDB.Attorney.IsAttorneyInMyFirm(Me.m_currentParty.aRef) Then
                'save attorney (attorney specific to the case and not 'my' permanent attorney
                Dim theAtty As BranoBexDB.Probate.Common.Attorney = BranoBexDB.Probate.Common.Attorney.GetAttorney(Me.m_currentParty.aRef)
                'set the case id
                theAtty.case_id = Me.m_case.index
                theAtty.client_id = Me.m_currentParty.id
                Try
                    theAtty.Save()
                Catch ex As Exception
                    XtraMessageBox.Show("There was a problem saving the attorney for the party: " & vbNewLine & vbNewLine & _
                                        ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            End If

            'check for conflicts
            Me.DoConflictCheck(String.Empty, Me.m_currentParty.fml, Me.m_case.index)

            'display all parties in party listview
            RefreshPartiesList()

            'create another new party object, blank this dialog out
            'so they can enter info for ANOTHER party
            Me.m_currentParty = New BranoBexDB.Probate.Common.Person
            BindPartyFields()
            ShowParty()
        End If
    End Sub

    ''' <summary>
    ''' Pass False to keep the current type checks and only add the party's own type. The parameter
    ''' is an Object compared with True.
    ''' </summary>
    Private Sub ShowParty(Optional ByVal ResetPartyTypeCheckboxes As Object = True)
        'fill in gui w/ passed in party information
        Me.cmbName.Text = Me.m_currentParty.fml
        'need to display entire address
        Me.txtAddress.Text = Me.m_currentParty.AddressString

        ' The attorney name is looked up from the party's aRef every time a party is shown.
        Me.txtAttorney.Text = BranoBexDB.Probate.Common.Attorney.GetAttorney(Me.m_currentParty.aRef).fullName

        If Me.grpPartyGender.Visible Then
            If Me.m_currentParty.gender = "0" Then
                Me.optFemale.Checked = True
            ElseIf Me.m_currentParty.gender = "1" Then
                Me.optMale.Checked = True
            Else
                ' Any code other than "0" or "1" clears both gender options and selects the
                ' neither option.
                Me.optFemale.Checked = False
                Me.optMale.Checked = False
                Me.optNA.Checked = True
            End If
        End If

        'reset all party type checkboxes if ResetPartyTypeCheckBoxes is true
        If ResetPartyTypeCheckboxes = True Then
            For Each theCheck As DevExpress.XtraEditors.Controls.CheckedListBoxItem In Me.cmbPartyTypes.Properties.Items()
                theCheck.CheckState = CheckState.Unchecked
            Next
        End If

        For Each theCheck As DevExpress.XtraEditors.Controls.CheckedListBoxItem In Me.cmbPartyTypes.Properties.Items
            If theCheck.Value = Me.m_currentParty.pType Then
                theCheck.CheckState = CheckState.Checked
            End If
        Next

        If Me.dtDOB.Visible Then
            'check if valid date before assigning date; if not, intialize to empty string
            If IsDate(Me.m_currentParty.dob) Then
                Me.dtDOB.EditValue = Me.m_currentParty.dob
            Else
                Me.dtDOB.EditValue = String.Empty
            End If
        End If

        ' The decedent dates are filled in only while their layout group is shown. This matches
        ' the condition SaveParty uses when saving them.
        If Me.DecedentDatesGroup.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always Then
            If IsDate(Me.m_currentParty.dod) Then
                Me.dtDOD.EditValue = Me.m_currentParty.dod
            Else
                Me.dtDOD.EditValue = String.Empty
            End If
            If IsDate(Me.m_currentParty.dow) Then
                Me.dtDOW.EditValue = Me.m_currentParty.dow
            Else
                Me.dtDOW.EditValue = String.Empty
            End If
            If IsDate(Me.m_currentParty.doe) Then
                Me.dtDOE.EditValue = Me.m_currentParty.doe
            Else
                Me.dtDOE.EditValue = String.Empty
            End If
            If IsDate(Me.m_currentParty.dowe) Then
                Me.dtDOWE.EditValue = Me.m_currentParty.dowe
            Else
                Me.dtDOWE.EditValue = String.Empty
            End If
        End If

        ' The domicile address is shown only while its layout item is visible.
        If Me.DomiciledAtLayoutItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always Then
            'show domicile address
            Me.txtDomiciledAt.Text = Me.m_currentParty.DomAddressString
        End If
    End Sub

End Class
