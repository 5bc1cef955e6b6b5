' Drives the case wizard of the probate form by moving data between the form's editors and two
' backing objects, m_case and m_currentParty, and by saving the case as the user moves forward
' through its pages. When the form is shown, text editors are data-bound to the backing objects,
' the remaining case controls are filled by hand, and the file-number and party lists are reloaded
' from the database by case index. Unbound controls such as the attorney combo, the active options
' and the folder choice are copied back into m_case, either by SaveCase or by the forward step off
' the case page, before each save. Finish saves the case, and Cancel can delete the case, save it,
' or keep the wizard open. A successful save with the default folder option may create a folder
' under the configured cases path.
Imports System.ComponentModel
Imports DevExpress.XtraEditors

Partial Public Class frmRIProbate
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Person functions"
    'set values on the form using the information in the current party
    Private Sub ShowParty(Optional ByVal ResetPartyTypeCheckboxes As Object = True)
        ' Fills the unbound party editors from m_currentParty; phone, email, relationship and
        ' aliases are not set here because BindPartyFields ties them to the same object. The
        ' attorney name is looked up by the party's aRef on each call.
        cmbName.Text = m_currentParty.fml
        txtAddress.Text = m_currentParty.AddressString
        txtAttorney.Text = BranoBexDB.Probate.Common.Attorney.GetAttorney(m_currentParty.aRef).fullName

        ' Each block below only runs when its control is visible, so hidden editors keep whatever
        ' they last held. Gender "0" checks the female option and "1" the male one; any other
        ' value clears both and checks the NA option.
        If grpPartyGender.Visible Then
            If m_currentParty.gender = "0" Then
                optFemale.Checked = True
            ElseIf m_currentParty.gender = "1" Then
                optMale.Checked = True
            Else
                optFemale.Checked = False
                optMale.Checked = False
                optNA.Checked = True
            End If
        End If

        ' With the reset off, earlier checks stay and the current party's type is only added to
        ' them, e.g. one party with one type and then another party with a second type leaves two
        ' items checked.
        If ResetPartyTypeCheckboxes = True Then
            For Each party As DevExpress.XtraEditors.Controls.CheckedListBoxItem In cmbPartyTypes.Properties.Items
                party.CheckState = CheckState.Unchecked
            Next
        End If

        ' Every item whose Value equals pType is checked, not just the first match.
        For Each party As DevExpress.XtraEditors.Controls.CheckedListBoxItem In cmbPartyTypes.Properties.Items
            If party.Value = m_currentParty.pType Then
                party.CheckState = CheckState.Checked
            End If
        Next

        ' A dob that IsDate rejects, such as an empty string, puts an empty string in the editor
        ' instead of the raw value; the DOD and DOW blocks below follow the same rule.
        If dtDOB.Visible Then
            If IsDate(m_currentParty.dob) Then
                dtDOB.EditValue = m_currentParty.dob
            Else
                dtDOB.EditValue = String.Empty
            End If
        End If

        If dtDOD.Visible Then
            If IsDate(m_currentParty.dod) Then
                dtDOD.EditValue = m_currentParty.dod
            Else
                dtDOD.EditValue = String.Empty
            End If
        End If

        If dtDOW.Visible Then
            If IsDate(m_currentParty.dow) Then
                dtDOW.EditValue = m_currentParty.dow
            Else
                dtDOW.EditValue = String.Empty
            End If
        End If
    End Sub

    Private Sub BindPartyFields()
        ' Each editor's old binding is cleared first because a control can hold only one binding
        ' per property, which lets this method run again after m_currentParty points at a
        ' different person. OnPropertyChanged writes each edit straight into the party object, so
        ' these five fields reach it as the user types without being copied back by hand.
        txtPhone.DataBindings.Clear()
        txtPhone.DataBindings.Add(New Binding("Text", m_currentParty, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        txtEmail.DataBindings.Clear()
        txtEmail.DataBindings.Add(New Binding("Text", m_currentParty, "email", False, DataSourceUpdateMode.OnPropertyChanged))
        txtRelationship.DataBindings.Clear()
        txtRelationship.DataBindings.Add(New Binding("Text", m_currentParty, "relationship", False, DataSourceUpdateMode.OnPropertyChanged))
        txtAlias1.DataBindings.Clear()
        txtAlias1.DataBindings.Add(New Binding("Text", m_currentParty, "alias1", False, DataSourceUpdateMode.OnPropertyChanged))
        txtAlias2.DataBindings.Clear()
        txtAlias2.DataBindings.Add(New Binding("Text", m_currentParty, "alias2", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
#End Region

#Region "Case functions"
    Private Sub SaveCase()
        ' The TypeOf test makes a null or non-attorney selection leave aReference as it was
        ' instead of failing the cast.
        If cmbCaseAttorney.SelectedItem IsNot Nothing And TypeOf cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then
            m_case.aReference = CType(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum
        End If
        m_case.active = optCaseActive.Checked
        ' custom1 keeps a folder path only when the custom option is on and the folder exists at
        ' save time; otherwise it is stored empty, so a folder deleted since it was picked is
        ' dropped on save.
        If optCustomCaseFolder.Checked Then
            If txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                m_case.custom1 = txtCustomCaseFolder.Text
            Else
                m_case.custom1 = String.Empty
            End If
        Else
            m_case.custom1 = String.Empty
        End If
        ' Exceptions from Save are not caught here; each caller in this file wraps SaveCase in its
        ' own Try and cancels the wizard action on failure.
        m_case.Save()
    End Sub

    Private Sub ShowCase()
        'attorney
        For Each attorney As BranoBexDB.Attorney In cmbCaseAttorney.Properties.Items
            ' Matches the case's aReference against each attorney's bboNum and stops at the first
            ' hit; if no item matches, or the combo has no items yet, the selection is left
            ' unchanged.
            If attorney.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = attorney
                Exit For
            End If
        Next
        'active
        optCaseActive.Checked = m_case.active
        optCaseInactive.Checked = Not m_case.active
        'custom case folder
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            ' The custom option is turned on only for a non-empty custom1 naming a folder that
            ' exists; otherwise the folder options keep their current state.
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If

    End Sub

    ''' <summary>
    ''' Adds bindings without clearing old ones, unlike BindPartyFields, so it suits a single call
    ''' per form, which the Shown handler makes. custom4 carries the estimated estate value text.
    ''' </summary>
    Private Sub BindCaseFields()
        'refresh the databindings
        txtCaseName.DataBindings.Add(New Binding("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseCounty.DataBindings.Add(New Binding("Text", m_case, "county", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseDocket.DataBindings.Add(New Binding("Text", m_case, "docketNo", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseDivision.DataBindings.Add(New Binding("Text", m_case, "division", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseEstateEstValue.DataBindings.Add(New Binding("Text", m_case, "custom4", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
#End Region

    ''' <summary>
    ''' Rebuilds the party list for the current case index. Items are collected first and added in
    ''' one AddRange between BeginUpdate and EndUpdate so the list redraws once; each item keeps its
    ''' Person in Tag and shows the lfm name with pType in the second column.
    ''' </summary>
    Private Sub RefreshPartiesList()
        lstParties.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        lstParties.BeginUpdate()
        Dim parties As New List(Of ListViewItem)
        Dim people As New ArrayList
        people = BranoBexDB.Probate.Common.Person.GetPeople(m_case.index)
        For Each person As BranoBexDB.Probate.Common.Person In people
            Dim myItem As New ListViewItem
            myItem.Tag = person
            myItem.Text = person.lfm
            myItem.SubItems.Add(New ListViewItem.ListViewSubItem(myItem, person.pType))
            parties.Add(myItem)
        Next
        lstParties.Items.AddRange((parties.ToArray))
        ' An empty list sizes columns to their headers so the headers stay readable; otherwise
        ' each column fits its widest text.
        For Each item As ColumnHeader In lstParties.Columns
            If lstParties.Items.Count = 0 Then
                item.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                item.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        ' Sort uses the list view's own Sorting setting and comparer, which this method does not
        ' change.
        lstParties.Sort()
        lstParties.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Follows the same pattern as RefreshPartiesList for the case's file numbers: one column of
    ''' fileNum text, with the CaseFileNumber object kept in Tag.
    ''' </summary>
    Private Sub RefreshCaseFileNumbers()
        lstCaseFileNumbers.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        lstCaseFileNumbers.BeginUpdate()
        Dim frn As New List(Of ListViewItem)
        Dim fileNums As New ArrayList
        fileNums = BranoBexDB.Probate.RI.CaseFileNumber.GetCaseFileNumbers(m_case.index)
        For Each fileNum As BranoBexDB.Probate.RI.CaseFileNumber In fileNums
            Dim myItem As New ListViewItem
            myItem.Tag = fileNum
            myItem.Text = fileNum.fileNum
            frn.Add(myItem)
        Next
        lstCaseFileNumbers.Items.AddRange((frn.ToArray))
        For Each item As ColumnHeader In lstCaseFileNumbers.Columns
            If lstCaseFileNumbers.Items.Count = 0 Then
                item.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                item.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        lstCaseFileNumbers.Sort()
        lstCaseFileNumbers.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Reloads the attorney combo from the database; when there is exactly one attorney it is
    ''' selected, so the required-attorney check on the case page passes without user action.
    ''' </summary>
    Private Sub LoadMyAttorneys()
        Dim attorneys As ArrayList = BranoBexDB.Attorney.GetAttorneys()
        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(attorneys)
        If cmbCaseAttorney.Properties.Items.Count = 1 Then
            cmbCaseAttorney.SelectedIndex = 0
        End If
    End Sub

    Private Sub frmRIProbate_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Bindings are set before ShowCase and the list refreshes. ShowCase can only pick an
        ' attorney already loaded in the combo, and both list refreshes read m_case.index.
        BindCaseFields()
        BindPartyFields()
        ShowCase()
        RefreshCaseFileNumbers()
        RefreshPartiesList()
    End Sub

    Private Sub CaseWizard_CancelClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.CancelClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' A non-null Tag takes the short path: a yes/no confirmation that neither saves nor
        ' deletes the case. The same Tag test decides, on the case page, whether a creation date
        ' is stamped.
        If Not Me.Tag Is Nothing Then
            If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit",
                                   System.Windows.Forms.MessageBoxButtons.YesNo,
                                   MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If
            Exit Sub
        End If

        ' The result of dlgConfirmExit picks the outcome: No deletes the case, Yes saves it, and
        ' any other result keeps the wizard open.
        Dim response As DialogResult
        Using start As New dlgConfirmExit()
            response = start.ShowDialog
        End Using

        If response = Windows.Forms.DialogResult.No Then
            Try
                ' A failed delete is logged and shown, but the wizard still closes because
                ' m_cancelClicked is set after the Try.
                m_case.Delete()
            Catch ex As Exception
                My.Application.Log.WriteException(ex)
                XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
            m_cancelClicked = True
        ElseIf response = Windows.Forms.DialogResult.Yes Then
            Try
                SaveCase()
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Cancelling here keeps the wizard open so the user can retry, and no folder is
                ' created after a failed save.
                e.Cancel = True
                Exit Sub
            End Try
            ' The case index names the last folder level, so no folder is made until the case has
            ' one. A save failure above is shown and keeps the wizard open.
            If optDefaultCaseFolder.Checked And Not m_case.index = Nothing Then
                'create a default folder for the case
                CreateDefaultCaseFolder()
            End If
            m_cancelClicked = True
        Else
            e.Cancel = True
        End If
    End Sub

    Private Sub CaseWizard_FinishClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.FinishClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        'check if party changes need to be saved
        If m_currentParty.hasChanged Then
            ' Cancel aborts the finish and nothing is saved; No skips SaveParty and goes on to
            ' save the case.
            Dim response As DialogResult = XtraMessageBox.Show("Save changes to the current party before exiting?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If response = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            ElseIf response = Windows.Forms.DialogResult.Yes Then
                SaveParty()
            End If
        End If
        Try
            ' SaveCase runs after any party save, so a case save failure leaves party changes
            ' already saved by SaveParty in place and the wizard open.
            SaveCase()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try
        If optDefaultCaseFolder.Checked And Not m_case.index = Nothing Then
            'create a default folder for the case
            CreateDefaultCaseFolder()
        End If
        m_cancelClicked = True
    End Sub

    Private Sub CreateDefaultCaseFolder()
        ' Builds CasesPath\state\aop\index; e.g. with state "RI", aop "PR" and index 12 the folder
        ' is CasesPath\RI\PR\12. CreateDirectory also makes any missing parent folders.
        Dim defPath As String = My.Settings.CasesPath
        defPath = IO.Path.Combine(defPath, m_case.state)
        defPath = IO.Path.Combine(defPath, m_case.aop)
        defPath = IO.Path.Combine(defPath, m_case.index)
        If Not My.Computer.FileSystem.DirectoryExists(defPath) Then
            ' A failure is only shown, not rethrown, so the Finish or Cancel handler still sets
            ' m_cancelClicked and the wizard closes without the folder.
            Try
                My.Computer.FileSystem.CreateDirectory(defPath)
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem creating the default folder for your case: " & vbCrLf & vbCrLf & ex.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    Private Sub CaseWizard_SelectedPageChanging(sender As Object, e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging
        ' Only forward moves are checked; going back never validates or saves.
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            Select Case e.PrevPage.Name
                Case "WizardPageCase"
                    'check case name
                    If txtCaseName.Text.Length = 0 Then
                        ' Checks run in the order name, attorney, then custom folder, and the
                        ' first failure shows a balloon on the control at fault and cancels the
                        ' move. Each tip is shown once for 1 ms and then again for its real
                        ' duration of 5 or 8 seconds.
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Case Name Required"
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 1)
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 5000)
                        e.Cancel = True
                        Exit Sub
                    ElseIf cmbCaseAttorney.SelectedItem Is Nothing Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Attorney Required"
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 1)
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 5000)
                        e.Cancel = True
                        Exit Sub
                    ElseIf optCustomCaseFolder.Checked Then
                        If txtCustomCaseFolder.Text.Length = 0 Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Folder Required"
                            tipWizard.Show("You must select a folder for this case before you can continue." & vbCrLf & vbCrLf & "If you don't want to use a custom folder for this case, choose the " & vbCrLf & "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("You must select a folder for this case before you can continue." & vbCrLf & vbCrLf & "If you don't want to use a custom folder for this case, choose the " & vbCrLf & "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        ElseIf Not My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Invalid Folder"
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbCrLf & "select a folder for this case before you can continue." & vbCrLf & vbCrLf & "If you don't want to use a custom folder for this case, choose the " & vbCrLf & "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbCrLf & "select a folder for this case before you can continue." & vbCrLf & vbCrLf & "If you don't want to use a custom folder for this case, choose the " & vbCrLf & "'" & optDefaultCaseFolder.Text & "'" & vbCrLf & "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If
                    ' After validation, the unbound case controls are copied into m_case here
                    ' instead of through SaveCase. The default folder option stores "0" in custom1
                    ' here, while SaveCase stores an empty string for it.
                    m_case.active = optCaseActive.Checked
                    If cmbCaseAttorney.SelectedItem IsNot Nothing Then
                        m_case.aReference = CType(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum
                    End If
                    If optDefaultCaseFolder.Checked Then
                        m_case.custom1 = "0"
                    End If
                    If optCustomCaseFolder.Checked Then
                        If txtCustomCaseFolder.Text.Length > 0 AndAlso My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                            m_case.custom1 = txtCustomCaseFolder.Text
                        End If
                    End If
                    ' The creation date is set only on the Tag-is-Nothing path, and on every
                    ' forward move off this page, so revisiting the page restamps it with today's
                    ' short date.
                    If Me.Tag Is Nothing Then
                        m_case.cCreationDate = Date.Today.ToShortDateString
                    End If

                    Try
                        ' A failed save is reported and cancels the page change.
                        m_case.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' No Exit Sub is needed here because nothing follows the Select for this
                        ' page.
                        e.Cancel = True
                    End Try

                Case "WizardPageOtherInfo"
                    ' A typed file number is saved before the case; an empty box skips that step.
                    If txtCaseFileNumber.Text.Length > 0 Then SaveCaseFileNumber()
                    Try
                        SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try

            End Select
        End If

    End Sub

    ''' <summary>
    ''' Opens dlgAddress loaded from m_currentParty and copies its fields back only on OK.
    ''' </summary>
    Private Sub EditAddress()
        Using address As New dlgAddress()
            address.txtAddress1.Text = m_currentParty.address1
            address.txtAddress2.Text = m_currentParty.address2
            address.txtCity.Text = m_currentParty.city
            address.txtCounty.Text = m_currentParty.county
            address.txtZip.Text = m_currentParty.zip

            ' The state combo is matched by exact string, so a stored state not in its items
            ' leaves the combo unselected, and on OK the party's state then becomes empty.
            For Each item As String In address.cmbState.Properties.Items
                If item = m_currentParty.state Then
                    address.cmbState.SelectedItem = item
                    Exit For
                End If
            Next

            If address.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_currentParty.address1 = address.txtAddress1.Text
                m_currentParty.address2 = address.txtAddress2.Text
                m_currentParty.city = address.txtCity.Text
                m_currentParty.county = address.txtCounty.Text
                m_currentParty.zip = address.txtZip.Text
                If address.cmbState.SelectedItem Is Nothing Then
                    m_currentParty.state = String.Empty
                    m_currentParty.stateFull = String.Empty
                Else
                    m_currentParty.state = address.cmbState.SelectedItem
                    m_currentParty.stateFull = BranoBexDB.TL2Database.GetFullStateName(m_currentParty.state)
                    ' An empty full-name lookup falls back to the abbreviation, e.g. state "XX"
                    ' with no match gives stateFull "XX".
                    If m_currentParty.stateFull.Length = 0 Then
                        m_currentParty.stateFull = m_currentParty.state
                    End If
                End If
            End If
        End Using
        ' Runs after the dialog closes whether or not OK was pressed, so the summary text always
        ' matches the party.
        txtAddress.Text = m_currentParty.AddressString
    End Sub

    Private Sub txtAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditAddress()
    End Sub

    Private Sub txtAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditAddress()
    End Sub
End Class
