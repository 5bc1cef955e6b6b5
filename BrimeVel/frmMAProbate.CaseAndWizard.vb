' Runs a case-setup wizard: it binds text boxes to the current case and party objects, fills the
' attorney combo and party list, checks the first page before moving forward, and saves the case
' when that page is passed, on Finish, or on Cancel. The Shown handler sets up the case and party
' bindings before ShowCase and the party list refresh, so the bound boxes already track m_case and
' m_currentParty. The folder choice is kept in m_case.custom1, and a default folder is built from
' the cases path, the case's state, its aop value and its index. Party addresses are edited in a
' dialog or copied from another listed party, then written back to m_currentParty.
Imports System.ComponentModel
Imports System.Reflection
Imports DevExpress.Utils
Imports BranoBexDB.Probate.Common
Imports DevExpress.XtraWizard
Imports DevExpress.XtraEditors.Controls
Imports BranoBexDB
Imports DevExpress.XtraEditors

Partial Public Class frmMAProbate
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Variables"
#End Region

#Region "General Binding and Display Sub Procedures"
    ''' <summary>
    ''' Clears each box's bindings before adding new ones, so this can be called again for another
    ''' m_currentParty; adding a second Text binding to the same control would throw.
    ''' OnPropertyChanged pushes each keystroke into the party object at once, and the aliases box
    ''' maps only to alias1.
    ''' </summary>
    Private Sub BindPartyFields()

        With txtPhone
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", m_currentParty, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        End With
        With txtEmail
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", m_currentParty, "email", False, DataSourceUpdateMode.OnPropertyChanged))
        End With
        With txtRelationship
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", m_currentParty, "relationship", False, DataSourceUpdateMode.OnPropertyChanged))
        End With
        With txtAliases
            .DataBindings.Clear()
            .DataBindings.Add(New Binding("Text", m_currentParty, "alias1", False, DataSourceUpdateMode.OnPropertyChanged))
        End With
    End Sub
    ''' <summary>
    ''' Copies the attorney, active flag and folder choice from the controls into m_case, then saves
    ''' it. custom1 gets the typed path only when the custom option is checked, the text is
    ''' non-empty and the folder exists; in every other case it is cleared to an empty string.
    ''' </summary>
    Private Sub SaveCase()
        If TypeOf cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then
            m_case.aReference = DirectCast(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum
        End If
        m_case.active = optCaseActive.Checked
        If optCustomCaseFolder.Checked Then
            ' DirectoryExists returns False for an empty path, so the non-short-circuit And gives
            ' the same result as AndAlso here.
            If txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                m_case.custom1 = txtCustomCaseFolder.Text
            Else
                m_case.custom1 = String.Empty
            End If
        Else
            m_case.custom1 = String.Empty
        End If
        m_case.Save()
    End Sub
    ''' <summary>
    ''' Puts stored case values back into the controls. The attorney is matched by bboNum against
    ''' items already in the combo, so if no item matches, the selection is left as it was.
    ''' m_case.custom1 must not be Nothing, because its Length is read.
    ''' </summary>
    Private Sub ShowCase()
        For Each att As BranoBexDB.Attorney In cmbCaseAttorney.Properties.Items
            If att.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = att
                Exit For
            End If
        Next
        optCaseActive.Checked = m_case.active
        optCaseInactive.Checked = Not m_case.active
        ' The custom-folder option is turned on only when the stored path still exists; otherwise
        ' the folder options keep their current state.
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If
    End Sub
    ''' <summary>
    ''' Unlike BindPartyFields, these bindings are not cleared first, so this must run only once per
    ''' form; the Shown handler is where it is called.
    ''' </summary>
    Private Sub BindCaseFields()
        txtCaseName.DataBindings.Add(New Binding("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseCounty.DataBindings.Add(New Binding("Text", m_case, "county", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseDocket.DataBindings.Add(New Binding("Text", m_case, "docketNo", False, DataSourceUpdateMode.OnPropertyChanged))
        txtTrustName.DataBindings.Add(New Binding("Text", m_case, "custom2", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub
    ''' <summary>
    ''' Rebuilds the party list from the people stored under m_case.index. Each item's Tag holds its
    ''' Person, which ChooseExistingAddress later casts back. Items are collected first and added in
    ''' one AddRange inside BeginUpdate/EndUpdate, so the list redraws once rather than once per
    ''' party.
    ''' </summary>
    Private Sub RefreshPartiesList()
        lstParties.Items.Clear()
        Cursor = Cursors.WaitCursor
        lstParties.BeginUpdate()
        Dim lstItems As New List(Of ListViewItem)
        Dim colParties As New ArrayList
        colParties = Person.GetPeople(m_case.index)
        For Each p As BranoBexDB.Probate.Common.Person In colParties
            Dim lstItem As New ListViewItem() With {
                .Tag = p,
                .Text = p.lfm
            }
            ' The second column shows the party type, with two stored values renamed for display:
            ' for example, a pType of "Beneficiary" is shown as "Trust Beneficiary". Any other
            ' type is shown unchanged.
            If p.pType = "Decedent Heir" Then
                lstItem.SubItems.Add(New ListViewItem.ListViewSubItem(lstItem, "Decedent's Heir"))
            ElseIf p.pType = "Beneficiary" Then
                lstItem.SubItems.Add(New ListViewItem.ListViewSubItem(lstItem, "Trust Beneficiary"))
            Else
                lstItem.SubItems.Add(New ListViewItem.ListViewSubItem(lstItem, p.pType))
            End If
            lstItems.Add(lstItem)
        Next
        lstParties.Items.AddRange(lstItems.ToArray)
        For Each ch As System.Windows.Forms.ColumnHeader In lstParties.Columns
            ' With no rows, sizing to content would leave nothing to measure, so columns are sized
            ' to their headers to keep the titles readable.
            If lstParties.Items.Count = 0 Then
                ch.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                ch.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        ' Sorting follows whatever sorter and order the list is set up with.
        lstParties.Sort()
        lstParties.EndUpdate()
        Cursor = Cursors.Default
    End Sub
    ''' <summary>
    ''' Replaces the attorney choices with those returned by GetAttorneys. When exactly one attorney
    ''' exists it is preselected, which also satisfies the attorney check on the case page. ShowCase
    ''' can only select an attorney that this list already holds.
    ''' </summary>
    Private Sub LoadMyAttorneys()
        Dim attorneys As ArrayList = BranoBexDB.Attorney.GetAttorneys
        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(attorneys)
        If cmbCaseAttorney.Properties.Items.Count() = 1 Then
            cmbCaseAttorney.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The order matters: bindings come first so ShowCase and later edits flow into m_case, and the
    ''' party list is filled last from the case's index.
    ''' </summary>
    Private Sub frmMAProbate_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        BindCaseFields()
        BindPartyFields()
        ShowCase()
        RefreshPartiesList()
    End Sub
    ''' <summary>
    ''' When the form's Tag is Nothing, a three-way dialog decides the outcome: No deletes the case,
    ''' Yes saves it, and any other answer keeps the wizard open. When Tag is set, only a yes/no
    ''' exit prompt is shown. m_cancelClicked is set whenever the wizard is allowed to close.
    ''' </summary>
    Private Sub CaseWizard_CancelClick(ByVal sender As Object, ByVal e As CancelEventArgs) Handles CaseWizard.CancelClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Me.Name)
        If Me.Tag Is Nothing Then
            Dim dlg As DialogResult
            Using cancelForm As New dlgConfirmExit
                dlg = cancelForm.ShowDialog
            End Using
            If dlg = DialogResult.No Then
                ' A failed delete is logged and reported, but the wizard still closes, because
                ' m_cancelClicked is set afterwards and e.Cancel is left alone.
                Try
                    m_case.Delete()
                Catch ex As Exception
                    My.Application.Log.WriteException(ex)
                    XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbNewLine & vbNewLine & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                m_cancelClicked = True
            ElseIf dlg = DialogResult.Yes Then
                Try
                    SaveCase()
                Catch ex As Exception
                    XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' A failed save keeps the wizard open, so the user can retry instead of losing
                    ' the case.
                    e.Cancel = True
                    Return
                End Try
                ' The default folder is made only after a successful save and only when the case
                ' index is non-zero, since the index is the last segment of the folder path.
                If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                    CreateDefaultCaseFolder()
                End If
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If
        Else
            If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Before closing, offers to save unsaved edits to the current party. Cancel aborts the finish,
    ''' Yes calls SaveParty, and No closes without saving that party. The case is then saved the
    ''' same way as on Cancel's Yes branch.
    ''' </summary>
    Private Sub CaseWizard_FinishClick(ByVal sender As Object, ByVal e As CancelEventArgs) Handles CaseWizard.FinishClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Me.Name)
        If m_currentParty.hasChanged Then
            Dim dlg As DialogResult = XtraMessageBox.Show("Save changes to the current party before exiting?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If dlg = DialogResult.Cancel Then
                e.Cancel = True
                Return
            ElseIf dlg = DialogResult.Yes Then
                SaveParty()
            End If
        End If
        Try
            SaveCase()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Return
        End Try
        If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
            CreateDefaultCaseFolder()
        End If
        m_cancelClicked = True
    End Sub
    ''' <summary>
    ''' Builds the path CasesPath\state\aop\index; for a case with index 42, the last segment is
    ''' "42". An existing folder is left alone. A creation error is shown but not rethrown, so the
    ''' calling Finish or Cancel handler still lets the wizard close.
    ''' </summary>
    Private Sub CreateDefaultCaseFolder()
        Dim fPath As String = My.Settings.CasesPath
        fPath = System.IO.Path.Combine(fPath, m_case.state)
        fPath = System.IO.Path.Combine(fPath, m_case.aop)
        fPath = System.IO.Path.Combine(fPath, m_case.index)
        If Not My.Computer.FileSystem.DirectoryExists(fPath) Then
            Try
                My.Computer.FileSystem.CreateDirectory(fPath)
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem creating the default folder for your case: " & vbNewLine & vbNewLine & ex.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub
#End Region

#Region "Wizard Procedures"

    ''' <summary>
    ''' Checks only forward moves, and only when leaving the page named WizardPageCase. The checks
    ''' run in order: case name, then attorney, then custom folder. The first one that fails shows a
    ''' tooltip on the control at fault, cancels the page change and stops there.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(sender As Object, e As WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging
        If e.Direction = Direction.Forward Then
            Select Case e.PrevPage.Name
                Case "WizardPageCase"
                    If txtCaseName.Text.Length = 0 Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Case Name Required"
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 1)
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If
                    If cmbCaseAttorney.SelectedItem Is Nothing Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Attorney Required"
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 1)
                        tipWizard.Show("You must select an attorney for this case before you can continue.", cmbCaseAttorney, 5000)
                        e.Cancel = True
                        Exit Sub
                    End If
                    ' A custom folder must be typed and must exist; choosing the default option
                    ' skips both checks.
                    If optCustomCaseFolder.Checked Then
                        If txtCustomCaseFolder.Text.Length = 0 Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Folder Required"
                            tipWizard.Show("You must select a folder for this case before you can continue." & vbNewLine & vbNewLine & "If you don't want to use a custom folder for this case, choose the " & vbNewLine & "'" & optDefaultCaseFolder.Text & "'" & vbNewLine & "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("You must select a folder for this case before you can continue." & vbNewLine & vbNewLine & "If you don't want to use a custom folder for this case, choose the " & vbNewLine & "'" & optDefaultCaseFolder.Text & "'" & vbNewLine & "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        ElseIf Not My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Invalid Folder"
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbNewLine & "select a folder for this case before you can continue." & vbNewLine & vbNewLine & "If you don't want to use a custom folder for this case, choose the " & vbNewLine & "'" & optDefaultCaseFolder.Text & "'" & vbNewLine & "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " & vbNewLine & "select a folder for this case before you can continue." & vbNewLine & vbNewLine & "If you don't want to use a custom folder for this case, choose the " & vbNewLine & "'" & optDefaultCaseFolder.Text & "'" & vbNewLine & "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If

                    ' Once the checks pass, the page's choices are copied into m_case and saved.
                    ' This gives a case left through Cancel a stored record, which the Cancel
                    ' handler's No branch deletes.
                    m_case.active = optCaseActive.Checked
                    If cmbCaseAttorney.SelectedItem Is Nothing Then
                    Else
                        m_case.aReference = DirectCast(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney).bboNum
                    End If
                    If optDefaultCaseFolder.Checked Then
                        ' The default option stores "0" here, whereas SaveCase stores an empty
                        ' string for the same choice.
                        m_case.custom1 = "0"
                    End If
                    If optCustomCaseFolder.Checked Then
                        If txtCustomCaseFolder.Text.Length > 0 Then
                            If My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                                m_case.custom1 = txtCustomCaseFolder.Text
                            End If
                        End If
                    End If
                    ' The creation date is set only when the form's Tag is Nothing. Converting the
                    ' short date string back to a date leaves today with no time part.
                    If MyBase.Tag Is Nothing Then
                        m_case.cCreationDate = CDate(DateTime.Today.ToShortDateString)
                    End If
                    Try
                        m_case.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' If the save fails, the page change is cancelled, so the user stays on
                        ' the case page.
                        e.Cancel = True
                    End Try
            End Select
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Loads the current party's mailing address into the address dialog and writes it back only on
    ''' OK. The state is preselected by exact string match against the dialog's combo items, and no
    ''' selection is made if nothing matches.
    ''' </summary>
    Private Sub EditAddress()
        Dim dl As DialogResult
        Using frmE As New dlgAddress
            With frmE
                .txtAddress1.Text = m_currentParty.address1
                .txtAddress2.Text = m_currentParty.address2
                .txtCity.Text = m_currentParty.city
                .txtCounty.Text = m_currentParty.county
                .txtZip.Text = m_currentParty.zip
                For Each state As String In .cmbState.Properties.Items
                    If state = m_currentParty.state Then
                        .cmbState.SelectedItem = state
                        Exit For
                    End If
                Next
                dl = .ShowDialog
                If dl = DialogResult.OK Then
                    m_currentParty.address1 = .txtAddress1.Text
                    m_currentParty.address2 = .txtAddress2.Text
                    m_currentParty.city = .txtCity.Text
                    m_currentParty.county = .txtCounty.Text
                    m_currentParty.zip = .txtZip.Text
                    ' Clearing the state clears both the code and the full name. When
                    ' GetFullStateName returns an empty string, stateFull repeats the state code,
                    ' so the full name is never left empty while a state is set.
                    If .cmbState.SelectedItem Is Nothing Then
                        m_currentParty.state = String.Empty
                        m_currentParty.stateFull = String.Empty
                    Else
                        m_currentParty.state = CStr(.cmbState.SelectedItem)
                        m_currentParty.stateFull = BranoBexDB.TL2Database.GetFullStateName(m_currentParty.state)
                        If m_currentParty.stateFull.Length = 0 Then m_currentParty.stateFull = m_currentParty.state
                    End If
                End If
            End With
        End Using
        ' The display box is refreshed even when the dialog was cancelled; in that case it shows
        ' the unchanged address.
        txtAddress.Text = m_currentParty.AddressString
    End Sub
    ''' <summary>
    ''' Works the same way as EditAddress, but reads and writes the dom-prefixed domicile fields and
    ''' refreshes txtDomiciledAt instead.
    ''' </summary>
    Private Sub EditDomiciledAddress()
        Dim dl As DialogResult
        Using frmE As New dlgAddress
            With frmE
                .txtAddress1.Text = m_currentParty.domAddress1
                .txtAddress2.Text = m_currentParty.domAddress2
                .txtCity.Text = m_currentParty.domCity
                .txtCounty.Text = m_currentParty.domCounty
                .txtZip.Text = m_currentParty.domZip
                For Each state As String In .cmbState.Properties.Items
                    If state = m_currentParty.domState Then
                        .cmbState.SelectedItem = state
                        Exit For
                    End If
                Next
                dl = .ShowDialog
                If dl = DialogResult.OK Then
                    m_currentParty.domAddress1 = .txtAddress1.Text
                    m_currentParty.domAddress2 = .txtAddress2.Text
                    m_currentParty.domCity = .txtCity.Text
                    m_currentParty.domCounty = .txtCounty.Text
                    m_currentParty.domZip = .txtZip.Text
                    If .cmbState.SelectedItem Is Nothing Then
                        m_currentParty.domState = String.Empty
                        m_currentParty.domStateFull = String.Empty
                    Else
                        m_currentParty.domState = CStr(.cmbState.SelectedItem)
                        m_currentParty.domStateFull = BranoBexDB.TL2Database.GetFullStateName(m_currentParty.domState)
                        If m_currentParty.domStateFull.Length = 0 Then m_currentParty.domStateFull = m_currentParty.domState
                    End If
                End If
            End With
        End Using
        txtDomiciledAt.Text = m_currentParty.DomAddressString
    End Sub

    ''' <summary>
    ''' Offers the addresses of parties already in the list, each converted to CommonParty and
    ''' passed to dlgChooseAddress in its Tag. On OK, a CommonParty in the returned Tag has only its
    ''' address fields copied into the current party; names and other fields are untouched. If the
    ''' Tag is anything else, nothing changes.
    ''' </summary>
    Private Sub ChooseExistingAddress()
        Dim parties As New ArrayList
        For Each item As ListViewItem In lstParties.Items
            ' This cast relies on RefreshPartiesList having stored a Person in every item's Tag.
            parties.Add(DirectCast(item.Tag, BranoBexDB.Probate.Common.Person).ConvertTo(GetType(BranoBexDB.TLCommon.CommonParty)))
        Next
        Using frm As New dlgChooseAddress
            frm.Tag = parties
            If frm.ShowDialog = DialogResult.OK Then
                If TypeOf frm.Tag Is BranoBexDB.TLCommon.CommonParty Then
                    With DirectCast(frm.Tag, BranoBexDB.TLCommon.CommonParty)
                        m_currentParty.address1 = .address1
                        m_currentParty.address2 = .address2
                        m_currentParty.city = .city
                        m_currentParty.state = .state
                        m_currentParty.stateFull = .stateFull
                        m_currentParty.county = .county
                        m_currentParty.zip = .zip
                        txtAddress.Text = m_currentParty.AddressString
                    End With
                End If
            End If
        End Using
    End Sub

    Private Sub txtAddress_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtAddress.ButtonClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Me.Name)
        ' Glyph buttons are told apart by caption first: the one captioned "Edit..." opens the
        ' editor, and any other glyph button with an image opens the picker. A button matching
        ' both tests therefore edits.
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditAddress()
        ElseIf e.Button.Kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            ChooseExistingAddress()
        End If
    End Sub
    ''' <summary>
    ''' Double-clicking the address box opens the same editor as the Edit button.
    ''' </summary>
    Private Sub txtAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtAddress.DoubleClick
        Utilities.LogUXEvent(MethodBase.GetCurrentMethod().Name, Me.Name)
        EditAddress()
    End Sub


End Class
