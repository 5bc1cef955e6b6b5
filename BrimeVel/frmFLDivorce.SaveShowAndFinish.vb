' Moves child and case data between the wizard's controls and the objects held in m_currentChild
' and m_case, and runs the wizard's Finish and Cancel exits. Plain text fields reach those objects
' through WinForms data bindings that write on every change. Gender, dates, states, party links,
' positions and the case folder are copied by hand in the Save methods and written back in the
' Show methods. RefreshPartiesList fills the combo boxes that ShowChild and ShowCase search for
' matching parties, so it must run before them, as the Shown handler arranges. Saving a child
' resets the form to a fresh Child, then rebinds and redisplays it.
Imports BranoBexDB

Partial Public Class frmFLDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Validates, copies the unbound controls into m_currentChild, saves it, then starts a new
    ''' blank child. A name is the only required field; an empty name shows a tooltip and leaves
    ''' everything untouched.
    ''' </summary>
    Private Sub SaveChild()
        If txtChildName.Text.Length = 0 Then
            tipWizard.ToolTipIcon = ToolTipIcon.Info
            tipWizard.ToolTipTitle = "Name Required"
            ' The tooltip is shown twice on the name box, first with a 1 ms duration and then for
            ' 5000 ms.
            tipWizard.Show("You need to enter at least a name for the child before you can save.", txtChildName, 1)
            tipWizard.Show("You need to enter at least a name for the child before you can save.", txtChildName, 5000)
            Exit Sub
        End If

        ' Gender is stored as a code: "0" for female, "1" for male, "-1" when neither option is
        ' checked. RefreshPartiesList uses the same codes to sort parties into possible mothers
        ' and fathers.
        If optChildFemale.Checked Then
            m_currentChild.gender = "0"
        ElseIf optChildMale.Checked Then
            m_currentChild.gender = "1"
        Else
            m_currentChild.gender = "-1"
        End If
        ' The date is stored as the editor's text, so ShowChild checks it with IsDate before
        ' putting it back.
        m_currentChild.dob = dtChildDOB.Text
        If cmbChildBirthState.SelectedItem Is Nothing Then
            m_currentChild.stateOfBirth = String.Empty
            m_currentChild.stateOfBirthFull = String.Empty
        Else
            ' This overwrites whatever the Text binding on the state combo wrote to stateOfBirth
            ' while the user typed.
            m_currentChild.stateOfBirth = cmbChildBirthState.SelectedItem
            m_currentChild.stateOfBirthFull = TL2Database.GetFullStateName(m_currentChild.stateOfBirth)
            ' When the lookup returns an empty name, for example for an abbreviation it does not
            ' know, the abbreviation itself is used as the full name.
            If m_currentChild.stateOfBirthFull.Length = 0 Then m_currentChild.stateOfBirthFull = m_currentChild.stateOfBirth
        End If

        m_currentChild.CommonBirth = chkCommonChild.Checked
        ' A combo with no selection, or holding anything other than a Party, stores 0 as the
        ' reference.
        If TypeOf cmbBirthFather.SelectedItem Is Divorce.Common.Party Then
            m_currentChild.bfRef = DirectCast(cmbBirthFather.SelectedItem, Divorce.Common.Party).id 'birth dad
        Else
            m_currentChild.bfRef = 0
        End If
        If TypeOf cmbBirthMother.SelectedItem Is Divorce.Common.Party Then
            m_currentChild.mRef = DirectCast(cmbBirthMother.SelectedItem, Divorce.Common.Party).id 'Mom
        Else
            m_currentChild.mRef = 0
        End If
        m_currentChild.AdultDependent = chkAdultDependant.Checked
        ' Links the child to the current case, so the child appears when RefreshChildList asks
        ' GetChildren for m_case.index.
        m_currentChild.caseReference = m_case.index

        Try
            m_currentChild.Save()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the child: " + vbNewLine + vbNewLine + ex.Message,
                                      "Error Saving Child",
                                      MessageBoxButtons.OK,
                                      MessageBoxIcon.Error)
            Exit Sub
        End Try

        RefreshChildList()
        ' The conflict check reads ssn and fullName from the child just saved, so it has to run
        ' before m_currentChild is replaced below.
        DoConflictCheck(m_currentChild.ssn, m_currentChild.fullName, CInt(m_case.index))

        ' The new Child needs fresh bindings, because the old ones still point at the saved
        ' object. ShowChild then clears the controls that are not bound.
        m_currentChild = New Divorce.Common.Child
        cmbBirthFather.SelectedItem = Nothing
        cmbBirthMother.SelectedItem = Nothing
        BindChildFields()
        ShowChild()

    End Sub
    ''' <summary>
    ''' Writes the non-bound child fields into the controls and reselects the matching same-address,
    ''' mother and father entries. Those combos must already be filled by RefreshPartiesList.
    ''' </summary>
    Private Sub ShowChild()
        txtChildName.Text = m_currentChild.fullName
        txtChildAdoptedName.Text = m_currentChild.adoptedFullName
        txtChildAddress.Text = m_currentChild.AddressString

        cmbSameAddressList.SelectedItem = Nothing
        For Each pty As Divorce.Common.Party In cmbSameAddressList.Properties.Items
            ' The length test stops a child with no address from matching a party that also has an
            ' empty address.
            If pty.AddressString.Length > 0 AndAlso
                    pty.AddressString = m_currentChild.AddressString Then
                cmbSameAddressList.SelectedItem = pty
                Exit For
            End If
        Next

        ' Any code other than "0" or "1" clears both gender options.
        If m_currentChild.gender = "0" Then
            optChildFemale.Checked = True
        ElseIf m_currentChild.gender = "1" Then
            optChildMale.Checked = True
        Else
            optChildFemale.Checked = False
            optChildMale.Checked = False
        End If

        ' A dob that is not a date, such as an empty string, clears the date editor instead of
        ' being assigned.
        If IsDate(m_currentChild.dob) Then
            dtChildDOB.EditValue = m_currentChild.dob
        Else
            dtChildDOB.EditValue = String.Empty
        End If


        chkCommonChild.Checked = m_currentChild.CommonBirth
        chkAdultDependant.Checked = m_currentChild.AdultDependent


        ' Both selections are cleared first, so a child whose mRef or bfRef matches no listed
        ' party (including 0) shows an empty combo instead of the previous child's choice.
        cmbBirthMother.SelectedItem = Nothing
        cmbBirthFather.SelectedItem = Nothing
        For Each pty As Divorce.Common.Party In cmbBirthMother.Properties.Items
            If pty.id = m_currentChild.mRef Then
                cmbBirthMother.SelectedItem = pty
                Exit For
            End If
        Next
        For Each pty As Divorce.Common.Party In cmbBirthFather.Properties.Items
            If pty.id = m_currentChild.bfRef Then
                cmbBirthFather.SelectedItem = pty
                Exit For
            End If
        Next

    End Sub

    ''' <summary>
    ''' Each control's old binding is removed before the new one is added. WinForms will not bind
    ''' the same property twice, and this method runs again for every new child. With
    ''' OnPropertyChanged, the child object is updated on each keystroke rather than on validation.
    ''' </summary>
    Private Sub BindChildFields()
        txtChildSSN.DataBindings.Clear()
        txtChildSSN.DataBindings.Add(New Binding("Text", m_currentChild, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))
        txtChildBirthCity.DataBindings.Clear()
        txtChildBirthCity.DataBindings.Add(New Binding("Text", m_currentChild, "cityOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))
        txtChildBirthCounty.DataBindings.Clear()
        txtChildBirthCounty.DataBindings.Add(New Binding("Text", m_currentChild, "countyOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))

        cmbChildBirthState.DataBindings.Clear()
        cmbChildBirthState.DataBindings.Add(New Binding("Text", m_currentChild, "stateOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))
        txtChildBirthCountry.DataBindings.Clear()
        txtChildBirthCountry.DataBindings.Add(New Binding("Text", m_currentChild, "countryOfBirth", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub

    ''' <summary>
    ''' Copies the case controls that are not bound into m_case and saves it. m_case.Save exceptions
    ''' are not caught here; the wizard handlers catch them and report them.
    ''' </summary>
    Private Sub SaveCase()
        ' With no attorney selected, aReference keeps its previous value instead of being cleared.
        If cmbCaseAttorney.SelectedItem IsNot Nothing And TypeOf cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then
            m_case.aReference = DirectCast(cmbCaseAttorney.SelectedItem, Attorney).bboNum
        End If

        m_case.active = optCaseActive.Checked
        If optCasePetitioner.Checked Then
            m_case.clientPosition = "Petitioner"
            m_case.nmcPosition = "Respondent"
        ElseIf optCaseRespondent.Checked Then
            m_case.clientPosition = "Respondent"
            m_case.nmcPosition = "Petitioner"
        Else
            m_case.clientPosition = String.Empty
            m_case.nmcPosition = String.Empty
            m_case.ocReference = String.Empty
        End If

        If optCustomCaseFolder.Checked Then
            ' A custom folder is kept only if the path exists when saving; otherwise custom1 is
            ' blanked even though the option is checked.
            If txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                m_case.custom1 = txtCustomCaseFolder.Text
            Else
                m_case.custom1 = String.Empty
            End If
        Else
            m_case.custom1 = String.Empty
        End If

        m_case.marriedLastDate = dtCaseDLL.Text
        m_case.dateOfMarriage = dtCaseDOM.Text
        If cmbCaseMarriageState.SelectedItem Is Nothing Then
            m_case.stateOfMarriage = String.Empty
            m_case.stateOfMarriageFull = String.Empty
        Else
            m_case.stateOfMarriage = cmbCaseMarriageState.SelectedItem
            m_case.stateOfMarriageFull = TL2Database.GetFullStateName(m_case.stateOfMarriage)
            ' Same fallback as for the child's birth state: an empty full-name lookup stores the
            ' abbreviation.
            If m_case.stateOfMarriageFull.Length = 0 Then m_case.stateOfMarriageFull = m_case.stateOfMarriage
        End If

        m_case.Save()
    End Sub


    ''' <summary>
    ''' Writes the saved case back into the controls. The attorney combo and the same-address
    ''' married list must already be populated, or no match is found and the current selection
    ''' stays.
    ''' </summary>
    Private Sub ShowCase()
        For Each atty As Attorney In cmbCaseAttorney.Properties.Items
            If atty.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = atty
                Exit For
            End If
        Next

        optCaseActive.Checked = m_case.active
        optCaseInactive.Checked = Not m_case.active

        If m_case.clientPosition = "Petitioner" Then
            optCasePetitioner.Checked = True
        ElseIf m_case.clientPosition = "Respondent" Then
            optCaseRespondent.Checked = True
        Else
            optCaseNeither.Checked = True
        End If

        ' A stored folder that no longer exists leaves the folder options as they were, and the
        ' path is not shown.
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If

        If IsDate(m_case.dateOfMarriage) Then
            dtCaseDOM.EditValue = m_case.dateOfMarriage
        Else
            dtCaseDOM.EditValue = String.Empty
        End If

        If IsDate(m_case.marriedLastDate) Then
            dtCaseDLL.EditValue = m_case.marriedLastDate
        Else
            dtCaseDLL.EditValue = String.Empty
        End If

        txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString

        ' The length test means a case with no married address never matches a party whose address
        ' is empty.
        cmbSameAddressMarriedList.SelectedItem = Nothing
        For Each pty As Divorce.Common.Party In cmbSameAddressMarriedList.Properties.Items
            If pty.AddressString.Length > 0 AndAlso
                pty.AddressString = m_case.MarriedAddressString Then
                cmbSameAddressMarriedList.SelectedItem = pty
                Exit For
            End If
        Next
    End Sub


    ''' <summary>
    ''' Unlike BindChildFields, these bindings are added without clearing first, so this must run
    ''' only once per form. A second call would bind the same properties twice.
    ''' </summary>
    Private Sub BindCaseFields()
        txtCaseName.DataBindings.Add(New Binding("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseCounty.DataBindings.Add(New Binding("Text", m_case, "county", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseDocket.DataBindings.Add(New Binding("Text", m_case, "docketNo", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseDivision.DataBindings.Add(New Binding("Text", m_case, "division", False, DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseCircuit.DataBindings.Add(New Binding("Text", m_case, "custom3", False, DataSourceUpdateMode.OnPropertyChanged))


        'Marriage info
        txtCaseMarriageCity.DataBindings.Add(New Binding("Text", m_case, "cityOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))
        cmbCaseMarriageState.DataBindings.Add(New Binding("Text", m_case, "stateOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseMarriageCounty.DataBindings.Add(New Binding("Text", m_case, "countyOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCaseMarriageCountry.DataBindings.Add(New Binding("Text", m_case, "countryOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))


    End Sub

    ''' <summary>
    ''' Reloads the child list for m_case.index inside BeginUpdate/EndUpdate, so the list repaints
    ''' once rather than once per item. Each item's Tag holds its Child object.
    ''' </summary>
    Private Sub RefreshChildList()
        lstChildren.Items.Clear()

        Me.Cursor = Cursors.WaitCursor
        lstChildren.BeginUpdate()

        Dim items As List(Of ListViewItem) = New List(Of ListViewItem)
        Dim childList As ArrayList = New ArrayList
        childList = Divorce.Common.Child.GetChildren(m_case.index)
        For Each chld As Divorce.Common.Child In childList
            Dim lvi As New ListViewItem
            lvi.Tag = chld
            lvi.Text = chld.fullName
            items.Add(lvi)
        Next

        lstChildren.Items.AddRange(items.ToArray)

        For Each header As ColumnHeader In lstChildren.Columns
            ' An empty list sizes columns to their headers; content sizing on no rows would
            ' collapse them.
            If lstChildren.Items.Count = 0 Then
                header.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                header.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        lstChildren.Sort()
        lstChildren.EndUpdate()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Reloads the parties of the case into the parties list and every combo that offers parties.
    ''' The same Party objects are shared by all of them, so ShowChild and ShowCase can match them
    ''' by address or id.
    ''' </summary>
    Private Sub RefreshPartiesList()
        lstParties.Items.Clear()
        cmbSameAddressList.Properties.Items.Clear()
        cmbBirthFather.Properties.Items.Clear()
        cmbBirthMother.Properties.Items.Clear()

        Me.Cursor = Cursors.WaitCursor
        lstParties.BeginUpdate()

        Dim items As List(Of ListViewItem) = New List(Of ListViewItem)
        Dim pList As ArrayList = New ArrayList
        Dim wifeList As ArrayList = New ArrayList
        Dim husbandList As ArrayList = New ArrayList
        pList = Divorce.Common.Party.GetParties(m_case.index)
        For Each pty As Divorce.Common.Party In pList
            Dim lvi As New ListViewItem
            lvi.Tag = pty
            lvi.Text = pty.fullName
            lvi.SubItems.Add(New ListViewItem.ListViewSubItem(lvi, pty.positionInCase))
            items.Add(lvi)

            ' Only gender "1" parties can be chosen as birth father and only "0" as birth mother;
            ' a party with any other code appears in neither.
            If pty.gender = "1" Then
                husbandList.Add(pty)
            ElseIf pty.gender = "0" Then
                wifeList.Add(pty)
            End If
        Next

        lstParties.Items.AddRange(items.ToArray)

        cmbSameAddressList.Properties.Items.Clear()
        cmbSameAddressPartyList.Properties.Items.Clear()
        cmbSameAddressMarriedList.Properties.Items.Clear()


        cmbSameAddressList.Properties.Items.AddRange(pList)

        cmbSameAddressMarriedList.Properties.Items.AddRange(pList)

        cmbSameAddressPartyList.Properties.Items.AddRange(pList)


        cmbBirthFather.Properties.Items.AddRange(husbandList)
        cmbBirthMother.Properties.Items.AddRange(wifeList)

        For Each header As ColumnHeader In lstParties.Columns
            If lstParties.Items.Count = 0 Then
                header.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                header.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        lstParties.Sort()
        lstParties.EndUpdate()
        Me.Cursor = Cursors.Default

    End Sub

    Private Sub LoadMyAttorneys()
        Dim attors As ArrayList = Attorney.GetAttorneys
        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(attors)
        ' With exactly one attorney on file, that attorney is selected automatically; with zero or
        ' several, the selection is left to the user.
        If cmbCaseAttorney.Properties.Items.Count = 1 Then cmbCaseAttorney.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' Both state combos are filled from GetStateAbbreviations, which is why the Save methods must
    ''' expand the selection with GetFullStateName.
    ''' </summary>
    Private Sub LoadChildBirthStateList()
        cmbChildBirthState.Properties.Items.Clear()
        cmbChildBirthState.Properties.Items.AddRange(TL2Database.GetStateAbbreviations)
    End Sub
    Private Sub LoadPlaceOfMarriageStateList()
        cmbCaseMarriageState.Properties.Items.Clear()
        cmbCaseMarriageState.Properties.Items.AddRange(TL2Database.GetStateAbbreviations)
    End Sub

    ''' <summary>
    ''' Bindings come first, then the lists are filled, and ShowCase runs last so that its search of
    ''' the married-address combo finds the parties loaded by RefreshPartiesList.
    ''' </summary>
    Private Sub frmFLDivorce_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        BindCaseFields()
        BindChildFields()
        BindPartyFields()
        RefreshChildList()
        RefreshPartiesList()
        ShowCase()

    End Sub

    Private Sub CaseWizard_CancelClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CaseWizard.CancelClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' With no Tag, the user picks in a three-way dialog. No deletes the case and closes, Yes
        ' saves it and closes, and any other answer keeps the wizard open. With a Tag, a plain
        ' yes/no confirmation is asked instead and nothing is saved or deleted.
        If Me.Tag Is Nothing Then
            Dim result As DialogResult

            Using dlg As New dlgConfirmExit
                result = dlg.ShowDialog
            End Using

            If result = Windows.Forms.DialogResult.No Then
                Try
                    ' A failed delete is logged and reported, but m_cancelClicked is still set
                    ' below, so the wizard closes anyway.
                    m_case.Delete()
                Catch ex As Exception
                    My.Application.Log.WriteException(ex)
                    DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" + vbNewLine + vbNewLine + ex.Message,
                                            "Error Deleting Temporary Objects",
                                            MessageBoxButtons.OK,
                                            MessageBoxIcon.Error)
                End Try
                m_cancelClicked = True
            ElseIf result = Windows.Forms.DialogResult.Yes Then
                Try
                    SaveCase()
                Catch ex As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" + vbNewLine + vbNewLine + ex.Message + vbNewLine + vbNewLine + "Your case may not have been fully saved.",
                                          "Error Saving Case",
                                          MessageBoxButtons.OK,
                                          MessageBoxIcon.Error)
                    ' Setting e.Cancel keeps the wizard open after a failed save, so the user does
                    ' not lose the case by closing.
                    e.Cancel = True
                    Exit Sub
                End Try
                ' The index is part of the default folder path, so a case with index 0 gets no
                ' folder.
                If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                    CreateDefaultCaseFolder()
                End If
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If

        Else
            If DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to exit the wizard?",
                                          "Confirm Exit",
                                          MessageBoxButtons.YesNo,
                                          MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub CaseWizard_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CaseWizard.FinishClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' If the child being edited has unsaved changes, the user can save it (Yes), discard it
        ' (No), or stay in the wizard (Cancel). Only Cancel stops the Finish.
        If m_currentChild.hasChanged Then
            Dim dlgResult As DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show("Save changes to the current child before exiting?",
                                       "Save Changes?",
                                       MessageBoxButtons.YesNoCancel,
                                       MessageBoxIcon.Question)
            If dlgResult = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            ElseIf dlgResult = Windows.Forms.DialogResult.Yes Then
                SaveChild()

            End If
        End If

        ' A failed case save is reported and cancels Finish, so the folder step and closing are skipped.
        Try
            SaveCase()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" + vbNewLine + vbNewLine + ex.Message + vbNewLine + vbNewLine + "Your case may not have been fully saved.",
                                  "Error Saving Case",
                                  MessageBoxButtons.OK,
                                  MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try
        If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
            CreateDefaultCaseFolder()
        End If
        m_cancelClicked = True
    End Sub

    ''' <summary>
    ''' Builds CasesPath\state\aop\index and creates it if it is missing. For example, CasesPath
    ''' "C:\Cases", state "S", aop "A" and index 42 give "C:\Cases\S\A\42". An existing folder is
    ''' left as is.
    ''' </summary>
    Private Sub CreateDefaultCaseFolder()
        Dim casesFolder As String = My.Settings.CasesPath
        casesFolder = System.IO.Path.Combine(casesFolder, m_case.state)
        casesFolder = System.IO.Path.Combine(casesFolder, m_case.aop)
        casesFolder = System.IO.Path.Combine(casesFolder, CStr(m_case.index))

        If Not My.Computer.FileSystem.DirectoryExists(casesFolder) Then
            Try
                My.Computer.FileSystem.CreateDirectory(casesFolder)
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem creating the default folder for your case: " + vbNewLine + vbNewLine + ex.Message,
                                          "Error Creating Default Folder",
                                          MessageBoxButtons.OK,
                                          MessageBoxIcon.Error)
            End Try

        End If

    End Sub

End Class
