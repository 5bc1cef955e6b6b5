' Backs a divorce-case wizard form, moving data between the on-screen controls and a case object
' (m_case) and a current-child object (m_currentChild). Text fields are data-bound to those
' objects, while gender, dates, states, parent picks and options are copied by hand in the Save
' and Show methods. On first show the form binds fields, fills the child and party lists, and then
' shows the case. Saving a child refreshes the child list, runs a conflict check and starts a
' fresh child. Finish and Cancel decide whether the case is saved, deleted or kept, and may create
' the default case folder.
Imports BranoBexDB
Imports BranoBexDB.Divorce
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Partial Public Class frmSCDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub SaveChild()

        'Check for the name
        If txtChildName.Text.Length = 0 Then
            ' Validation stops here before anything on the child changes, so a failed name check
            ' leaves m_currentChild exactly as it was.
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            tipWizard.Show("You need to enter at least a name for the child before you can save.", txtChildName, 1)
            ' The balloon is shown twice, first for 1 ms and then for 5000 ms; the one the user
            ' sees lasts five seconds.
            tipWizard.Show("You need to enter at least a name for the child before you can save.", txtChildName, 5000)
            Exit Sub
        End If

        'gender
        If optChildFemale.Checked Then
            ' Gender is kept as text: "0" is female, "1" is male and "-1" means neither option is
            ' checked. ShowChild and RefreshPartiesList read the same codes.
            m_currentChild.gender = "0"
        ElseIf optChildMale.Checked Then
            m_currentChild.gender = "1"
        Else
            m_currentChild.gender = "-1"
        End If

        'dob
        m_currentChild.dob = dtChildDOB.Text

        'state of birth
        If cmbChildBirthState.SelectedItem Is Nothing Then
            m_currentChild.stateOfBirth = String.Empty
            m_currentChild.stateOfBirthFull = String.Empty
        Else
            m_currentChild.stateOfBirth = cmbChildBirthState.SelectedItem
            ' The abbreviation is expanded through the database. If the lookup returns an empty
            ' string, the abbreviation is used as the full name as well, so stateOfBirthFull is
            ' never blank while a state is selected.
            m_currentChild.stateOfBirthFull = TL2Database.GetFullStateName(m_currentChild.stateOfBirth)
            If m_currentChild.stateOfBirthFull.Length = 0 Then
                m_currentChild.stateOfBirthFull = m_currentChild.stateOfBirth
            End If
        End If

        'common child
        m_currentChild.CommonBirth = chkCommonChild.Checked

        'birth father
        If TypeOf cmbBirthFather.SelectedItem Is Divorce.Common.Party Then
            ' The parent combos hold Party objects, so the parent reference is the party id. Any
            ' other selection, including none, is stored as 0, which matches no party when
            ' ShowChild looks it up.
            m_currentChild.bfRef = DirectCast(cmbBirthFather.SelectedItem, Common.Party).id
        Else
            m_currentChild.bfRef = 0
        End If

        If TypeOf cmbBirthMother.SelectedItem Is Common.Party Then
            m_currentChild.mRef = DirectCast(cmbBirthMother.SelectedItem, Common.Party).id
        Else
            m_currentChild.mRef = 0
        End If

        m_currentChild.AdultDependent = chkAdultDependant.Checked

        ' Ties the child to the case by the case index. A case that has not been saved yet would
        ' pass its current index here.
        m_currentChild.caseReference = m_case.index

        Try
            ' If the save throws, the user sees the message and the form keeps the unsaved child
            ' on screen so the save can be retried.
            m_currentChild.Save()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving the child: " & vbCrLf & vbCrLf & ex.Message,
                            "Error Saving Child", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        RefreshChildList()
        ' Runs only after a successful save, using the values just stored on the child that was
        ' saved.
        DoConflictCheck(m_currentChild.ssn, m_currentChild.fullName, m_case.index)

        ' A new, empty child replaces the saved one. BindChildFields must run after this, because
        ' the existing bindings still point at the old object and would keep writing typed text
        ' into the child that was just saved.
        m_currentChild = New Common.Child

        'Clear out the parent selections etc.
        cmbBirthFather.SelectedItem = Nothing
        cmbBirthMother.SelectedItem = Nothing
        BindChildFields()
        ShowChild()

    End Sub

    Private Sub ShowChild()

        'Common Fields
        txtChildName.Text = m_currentChild.fullName
        txtChildAdoptedName.Text = m_currentChild.adoptedFullName
        txtChildAddress.Text = m_currentChild.AddressString

        'Same Address List
        cmbSameAddressList.SelectedItem = Nothing
        ' Every item is cast to Party, so this combo must hold only Party objects, which
        ' RefreshPartiesList provides. Parties with a blank address are skipped, so a child with
        ' no address never matches one of them.
        For Each addr As Common.Party In cmbSameAddressList.Properties.Items
            If addr.AddressString.Length > 0 Then
                If addr.AddressString = m_currentChild.AddressString Then
                    cmbSameAddressList.SelectedItem = addr
                    Exit For
                End If
            End If
        Next

        'Gender
        If m_currentChild.gender = "0" Then
            optChildFemale.Checked = True
        ElseIf m_currentChild.gender = "1" Then
            optChildMale.Checked = True
        Else
            ' For gender "-1", or any other code, both options are cleared so the form shows no
            ' choice.
            optChildFemale.Checked = False
            optChildMale.Checked = False
        End If

        'DOB
        If IsDate(m_currentChild.dob) Then
            ' Only a value that IsDate accepts goes into the editor. Anything else, such as an
            ' empty string, clears it.
            dtChildDOB.EditValue = m_currentChild.dob
        Else
            dtChildDOB.EditValue = String.Empty
        End If

        'Extended Fields
        chkCommonChild.Checked = m_currentChild.CommonBirth
        chkAdultDependant.Checked = m_currentChild.AdultDependent

        'Birth Mother
        cmbBirthMother.SelectedItem = Nothing
        ' Both parent combos are cleared first. A reference of 0, or an id missing from the lists,
        ' leaves that parent blank.
        cmbBirthFather.SelectedItem = Nothing
        For Each p As Common.Party In cmbBirthMother.Properties.Items
            If p.id = m_currentChild.mRef Then
                cmbBirthMother.SelectedItem = p
                Exit For
            End If
        Next

        'Birth Father
        For Each p As Common.Party In cmbBirthFather.Properties.Items
            If p.id = m_currentChild.bfRef Then
                cmbBirthFather.SelectedItem = p
                Exit For
            End If
        Next

    End Sub

    Private Sub BindChildFields()
        ' Each binding is cleared before it is added again. WinForms throws if two bindings in one
        ' collection target the same control property, and this method runs again every time a new
        ' child is started.
        txtChildSSN.DataBindings.Clear()
        ' OnPropertyChanged pushes each change in the control's Text into the child immediately,
        ' rather than waiting for validation.
        txtChildSSN.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_currentChild, "ssn", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

        txtChildBirthCity.DataBindings.Clear()
        txtChildBirthCity.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_currentChild, "cityOfBirth", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

        txtChildBirthCounty.DataBindings.Clear()
        txtChildBirthCounty.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_currentChild, "countyOfBirth", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

        cmbChildBirthState.DataBindings.Clear()
        ' The state combo is also bound by Text. SaveChild then overwrites stateOfBirth from
        ' SelectedItem, so a typed value that is not in the list is replaced by the selection or
        ' by an empty string.
        cmbChildBirthState.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_currentChild, "stateOfBirth", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

        txtChildBirthCountry.DataBindings.Clear()
        txtChildBirthCountry.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_currentChild, "countryOfBirth", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    Private Sub SaveCase()

        'Attorney
        If Not cmbCaseAttorney.SelectedItem Is Nothing And TypeOf cmbCaseAttorney.SelectedItem Is Attorney Then
            m_case.aReference = DirectCast(cmbCaseAttorney.SelectedItem, Attorney).bboNum
        End If

        'Active/Inactive
        m_case.active = optCaseActive.Checked
        ' The other side's position is always the opposite of the client's. When neither option is
        ' picked, both positions and ocReference are blanked.
        If optCasePlaintiff.Checked Then
            m_case.clientPosition = "Plaintiff"
            m_case.nmcPosition = "Defendant"
        ElseIf optCaseDefendant.Checked Then
            m_case.clientPosition = "Defendant"
            m_case.nmcPosition = "Plaintiff"
        Else
            m_case.clientPosition = String.Empty
            m_case.nmcPosition = String.Empty
            m_case.ocReference = String.Empty
        End If

        'Case Folder
        If optCustomCaseFolder.Checked Then
            ' A custom folder is stored only if the text is non-empty and the directory exists
            ' right now. Otherwise custom1 is cleared, which ShowCase treats as "use the default
            ' folder".
            If txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                m_case.custom1 = txtCustomCaseFolder.Text
            Else
                m_case.custom1 = String.Empty
            End If
        Else
            m_case.custom1 = String.Empty
        End If

        'Marriage/last date lived together
        m_case.marriedLastDate = dtCaseDLL.Text

        'Marriage/date of marriage
        m_case.dateOfMarriage = dtCaseDOM.Text

        'Marriage/Name and Address
        If cmbCaseMarriageState.SelectedItem Is Nothing Then
            m_case.stateOfMarriage = String.Empty
            m_case.stateOfMarriageFull = String.Empty
        Else
            m_case.stateOfMarriage = cmbCaseMarriageState.SelectedItem
            ' The same fallback as for the child: an empty lookup result leaves the full state
            ' name equal to the abbreviation.
            m_case.stateOfMarriageFull = 
            TL2Database.GetFullStateName(m_case.stateOfMarriage)
            If m_case.stateOfMarriageFull.Length = 0 Then
                m_case.stateOfMarriageFull = m_case.stateOfMarriage
            End If
        End If

        ' Save is not caught here. Both wizard handlers wrap SaveCase in a Try and keep the wizard
        ' open if it throws.
        m_case.Save()

    End Sub

    Private Sub ShowCase()

        'Attorney
        For Each a As Attorney In cmbCaseAttorney.Properties.Items
            If a.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = a
                Exit For
            End If
        Next

        'Active/Inactive
        optCaseActive.Checked = m_case.active
        optCaseInactive.Checked = Not m_case.active
        ' This mirrors SaveCase: any position other than "Plaintiff" or "Defendant", including
        ' empty, selects the Neither option.
        If m_case.clientPosition = "Plaintiff" Then
            optCasePlaintiff.Checked = True
        ElseIf m_case.clientPosition = "Defendant" Then
            optCaseDefendant.Checked = True
        Else
            optCaseNeither.Checked = True
        End If

        'Case Folder
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If

        'Marriage/Date Of Marriage
        If IsDate(m_case.dateOfMarriage) Then
            dtCaseDOM.EditValue = m_case.dateOfMarriage
        Else
            dtCaseDOM.EditValue = String.Empty
        End If

        'Marriage/Last Date Lived Together
        If IsDate(m_case.marriedLastDate) Then
            dtCaseDLL.EditValue = m_case.marriedLastDate
        Else
            dtCaseDLL.EditValue = String.Empty
        End If

        'Marriage/Marital Address
        txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString
        'Same Address List
        cmbSameAddressMarriedList.SelectedItem = Nothing
        For Each addr As Common.Party In cmbSameAddressMarriedList.Properties.Items
            If addr.AddressString.Length > 0 Then
                ' The same matching as in ShowChild, using the marital address. Parties with a
                ' blank address are never selected.
                If addr.AddressString = m_case.MarriedAddressString() Then
                    cmbSameAddressMarriedList.SelectedItem = addr
                    Exit For
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Unlike BindChildFields, these bindings are not cleared first. The method must therefore run
    ''' only once per form, which the Shown handler does, or adding the same bindings again would
    ''' throw.
    ''' </summary>
    Private Sub BindCaseFields()
        txtCaseName.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_case, "caseName", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseCounty.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_case, "county", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        txtCaseDocket.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_case, "docketNo", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseCircuit.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_case, "custom3", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

        txtCaseMarriageCity.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_case, "cityOfMarriage", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseMarriageState.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_case, "stateOfMarriage", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        txtCaseMarriageCounty.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_case, "countyOfMarriage", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))
        txtCaseMarriageCountry.DataBindings.Add(New System.Windows.Forms.Binding("Text", m_case, "countryOfMarriage", False, System.Windows.Forms.DataSourceUpdateMode.OnPropertyChanged))

    End Sub

    ''' <summary>
    ''' The list is rebuilt from the database each time rather than updated item by item. Each
    ''' ListViewItem carries its Child in Tag, so selection handlers can get the object back.
    ''' </summary>
    Private Sub RefreshChildList()
        'Clear the list
        lstChildren.Items.Clear()

        'set cursor to hourglass
        Me.Cursor = Cursors.WaitCursor

        'Begin the progressive update
        lstChildren.BeginUpdate()

        Dim tmpList As New List(Of ListViewItem)

        'Load all Children in the case into this list
        Dim children As New ArrayList
        ' GetChildren supplies the list, replacing the empty ArrayList created on the line above.
        children = Common.Child.GetChildren(m_case.index)
        For Each child As Common.Child In children
            Dim item As New ListViewItem
            item.Tag = child
            item.Text = child.fullName
            tmpList.Add(item)
        Next

        'Add to the listview control
        lstChildren.Items.AddRange(tmpList.ToArray)

        'Adjust column width
        For Each c As ColumnHeader In lstChildren.Columns
            ' With no rows, columns are sized to their headers so the headings stay readable.
            ' Otherwise they are sized to fit the longest entry.
            If lstChildren.Items.Count = 0 Then
                c.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                c.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        'Sort the list
        lstChildren.Sort()

        'Finished with updating
        lstChildren.EndUpdate()

        'Set the cursor back
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Rebuilds the party list view together with every combo that offers parties: the three
    ''' same-address lists and the birth-parent lists. ShowChild and ShowCase match against these
    ''' combos, so this must run before either of them.
    ''' </summary>
    Private Sub RefreshPartiesList()
        'Clear the list
        lstParties.Items.Clear()

        cmbSameAddressList.Properties.Items.Clear()
        cmbBirthFather.Properties.Items.Clear()
        cmbBirthMother.Properties.Items.Clear()

        'set cursor to hourglass
        Me.Cursor = Cursors.WaitCursor

        'Begin the progressive update
        lstParties.BeginUpdate()

        Dim tmpList As New List(Of ListViewItem)

        'Load all parties in the case into this list
        Dim parties As New ArrayList
        Dim ma As New ArrayList
        Dim fa As New ArrayList
        parties = Common.Party.GetParties(m_case.index)
        For Each party As Common.Party In parties
            Dim item As New ListViewItem
            item.Tag = party
            item.Text = party.fullName
            ' The second column shows the party's position in the case.
            item.SubItems.Add(New ListViewItem.ListViewSubItem(item, party.positionInCase))
            tmpList.Add(item)

            ' Parties are split by the gender codes SaveChild uses. Males go to the birth-father
            ' list, females to the birth-mother list, and parties with any other code appear in
            ' neither.
            If party.gender = "1" Then  'Male
                fa.Add(party)
            ElseIf party.gender = "0" Then  'Female
                ma.Add(party)
            End If

        Next

        'Add to the listview control
        lstParties.Items.AddRange(tmpList.ToArray)

        'Populate AddressList Combo Box
        cmbSameAddressList.Properties.Items.Clear()
        cmbSameAddressPartyList.Properties.Items.Clear()
        cmbSameAddressMarriedList.Properties.Items.Clear()
        ' All three same-address combos get every party, including those with no address. The Show
        ' methods skip blank addresses when matching.
        cmbSameAddressList.Properties.Items.AddRange(parties)
        cmbSameAddressMarriedList.Properties.Items.AddRange(parties)
        cmbSameAddressPartyList.Properties.Items.AddRange(parties)

        'Populate Birth Father Combo Box
        cmbBirthFather.Properties.Items.AddRange(fa)
        'Populate Birth Mother Combo Box
        cmbBirthMother.Properties.Items.AddRange(ma)

        'Adjust column width
        For Each c As ColumnHeader In lstParties.Columns
            If lstParties.Items.Count = 0 Then
                c.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                c.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        'Sort the list
        lstParties.Sort()

        'Finished with updating
        lstParties.EndUpdate()

        'Set the cursor back
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub LoadMyAttorneys()
        Dim attorneys As ArrayList = Attorney.GetAttorneys
        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(attorneys)
        ' When exactly one attorney exists, it is selected automatically. ShowCase may later
        ' replace it with the case's stored attorney.
        If cmbCaseAttorney.Properties.Items.Count = 1 Then cmbCaseAttorney.SelectedIndex = 0
    End Sub

    Private Sub LoadChildBirthStateList()
        'Populate State of Birth combo
        cmbChildBirthState.Properties.Items.Clear()
        ' Only abbreviations go into the combo. SaveChild expands the chosen one into
        ' stateOfBirthFull when the child is saved.
        cmbChildBirthState.Properties.Items.AddRange(TL2Database.GetStateAbbreviations)
    End Sub

    Private Sub LoadPlaceOfMarriageStateList()
        'Populate State of Marriage combo
        cmbCaseMarriageState.Properties.Items.Clear()
        ' The same abbreviation list as the child's state combo. SaveCase expands the chosen one
        ' into stateOfMarriageFull.
        cmbCaseMarriageState.Properties.Items.AddRange(TL2Database.GetStateAbbreviations)
    End Sub

    ''' <summary>
    ''' The order matters: bindings are attached first, the party list is filled before ShowCase so
    ''' the married-address combo has items to match, and ShowCase runs last.
    ''' </summary>
    Private Sub frmSCDivorce_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        'Bind the case variables
        BindCaseFields()
        BindChildFields()
        BindPartyFields()

        RefreshChildList()
        RefreshPartiesList()
        ShowCase()
    End Sub

    Private Sub CaseWizard_CancelClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.CancelClick
        ' Me.Tag being Nothing selects the new-case path, which asks whether to save or discard. A
        ' non-Nothing Tag only asks for confirmation to leave.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        'If we are trying to cancel the wizard before we have a case index then we know that either the
        '1) we are creating a new case, so need to ask the user if they want to save
        '2) we are editing a case, and we havent changed anything, so we dont need to ask to save

        If Me.Tag Is Nothing Then
            'Ask to confirm, then delete the case object or save it.
            Dim msgResult As DialogResult
            Using dlg As New dlgConfirmExit
                msgResult = dlg.ShowDialog
            End Using
            ' No discards the case. Even if the delete throws, the error is logged and shown, and
            ' the flag is still set so the wizard closes.
            If msgResult = Windows.Forms.DialogResult.No Then
                'Delete the case object
                Try
                    m_case.Delete()
                Catch ex As Exception
                    My.Application.Log.WriteException(ex)
                    XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & ex.Message,
                                "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                'Close the wizard by setting the cancel flag
                m_cancelClicked = True
            ElseIf msgResult = Windows.Forms.DialogResult.Yes Then
                'Save any changes to the case and exit
                Try
                    ' Yes saves the case. A failed save sets e.Cancel so the wizard stays open and
                    ' the user's input is not lost.
                    SaveCase()
                Catch ex As Exception
                    XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End Try

                ' The default folder is built only when that option is chosen and the case has a
                ' nonzero index, because the index is part of the folder path.
                If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                    CreateDefaultCaseFolder()
                End If
                m_cancelClicked = True
            Else
                ' Any other dialog result, such as closing the dialog, cancels the cancel and
                ' keeps the wizard open.
                e.Cancel = True
            End If
        Else
            If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo,
                     MessageBoxIcon.Question) = DialogResult.Yes Then
                'Dont delete the case object (it is already saved w/ changes)
                'Close the wizard by setting the cancel flag
                m_cancelClicked = True
            Else
                ' Answering No keeps the wizard open.
                e.Cancel = True
            End If

        End If

    End Sub

    Private Sub CaseWizard_FinishClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.FinishClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        'Ask to save changes made to the current child
        If m_currentChild.hasChanged Then
            Dim msgResult As DialogResult = XtraMessageBox.Show("Save changes to the current child before exiting?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If msgResult = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            ElseIf msgResult = Windows.Forms.DialogResult.Yes Then
                ' SaveChild shows its own messages for a missing name or a failed save and then
                ' returns normally, so the finish goes on to save the case either way.
                SaveChild()
            End If
        End If
        Try
            SaveCase()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try

        ' The same rule as on Cancel: the default folder only for a case with a nonzero index, and
        ' only after the case saved.
        If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
            CreateDefaultCaseFolder()
        End If

        ' The flag is set only after the case saved; a failed save keeps the wizard open.
        m_cancelClicked = True

    End Sub

    Private Sub CreateDefaultCaseFolder()
        'Get the base cases folder and combine it with the state and AOP
        Dim root As String = My.Settings.CasesPath
        ' The path is built as CasesPath, then state, then aop, then the case index as text. For
        ' example, base R, state S, aop A and index 42 give R\S\A\42.
        root = IO.Path.Combine(root, m_case.state)
        root = IO.Path.Combine(root, m_case.aop)
        root = IO.Path.Combine(root, m_case.index)

        ' The folder is created only if it is missing. A failure is shown but not rethrown, so the
        ' calling Finish or Cancel still completes.
        If My.Computer.FileSystem.DirectoryExists(root) = False Then
            Try
                My.Computer.FileSystem.CreateDirectory(root)
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem creating the default folder for your case: " & vbCrLf & vbCrLf & ex.Message,
                            "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

End Class
