' Runs the divorce case wizard's navigation, its Cancel and Finish handling, the child list and
' the address editors for the case and each party. When the form is shown, every Bind routine
' runs, then every Show routine, and then the child list is loaded from the children stored under
' m_case.index. Each forward page change validates the page being left and saves the shared
' m_case, so the record is written page by page. Cancel and Finish choose between deleting, saving
' or just closing, and set m_cancelClicked on any path that lets the wizard close. When the form's
' Tag is Nothing, leaving the case page stamps a creation date and Cancel offers to discard the
' case. Each address editor copies one party's fields into a dlgAddress, writes them back only on
' OK, and then refreshes that party's summary text box.
Imports BrimeVel.Utilities
Imports BranoBexDB
Imports DevExpress.XtraEditors
Imports System.ComponentModel
Imports System.IO
Imports System.Reflection

Partial Public Class frmRIDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Rebuilds the child list view from the children stored for the current case index. Each
    ''' item's Text is the child's fullName and its Tag holds the Child object itself, so code
    ''' handling a selection can reach the record. The wait cursor and the BeginUpdate/EndUpdate
    ''' pair enclose the whole rebuild so the list repaints once.
    ''' </summary>
    Private Sub RefreshChildList()
        lstChildren.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        lstChildren.BeginUpdate()

        ' Items are collected in a plain list first and then added in one AddRange call instead of
        ' one Add per child.
        Dim items As New List(Of ListViewItem)
        Dim children As New ArrayList
        children = Divorce.Common.Child.GetChildren(m_case.index)
        Dim child As Divorce.Common.Child
        Dim item As ListViewItem

        For Each child In children
            item = New ListViewItem
            item.Tag = child
            item.Text = child.fullName
            items.Add(item)
        Next

        lstChildren.Items.AddRange(items.ToArray)

        ' With no rows there is no content to measure, so columns are sized to their headers; with
        ' rows they are sized to fit the widest cell.
        For Each column As ColumnHeader In lstChildren.Columns
            If lstChildren.Items.Count = 0 Then
                column.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                column.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        ' Sort applies whatever sort order the list view is configured with, after the columns are
        ' sized and before EndUpdate repaints.
        lstChildren.Sort()
        lstChildren.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Replaces the attorney combo's items with the current attorney list. When exactly one
    ''' attorney exists it is selected at once, so the attorney check on the case page passes
    ''' without the user picking one.
    ''' </summary>
    Private Sub LoadMyAttorneys()
        Dim attorneys As ArrayList = Attorney.GetAttorneys()
        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(attorneys)
        If cmbCaseAttorney.Properties.Items.Count = 1 Then
            cmbCaseAttorney.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' The item list is cleared before the state abbreviations are added, so calling this again
    ''' does not duplicate entries.
    ''' </summary>
    Private Sub LoadChildBirthStateList()
        cmbChildBirthState.Properties.Items.Clear()
        cmbChildBirthState.Properties.Items.AddRange(TL2Database.GetStateAbbreviations())

    End Sub

    ''' <summary>
    ''' Fills the place-of-marriage state combo with the same abbreviation list used for the child's
    ''' birth state, clearing it first.
    ''' </summary>
    Private Sub LoadPlaceOfMarriageStateList()
        cmbCaseMarriageState.Properties.Items.Clear()
        cmbCaseMarriageState.Properties.Items.AddRange(TL2Database.GetStateAbbreviations())
    End Sub

    ''' <summary>
    ''' All field bindings are set up before any Show routine runs, and the child list is filled
    ''' last from m_case.index.
    ''' </summary>
    Private Sub frmRIDivorce_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        BindCaseFields()
        BindPlaintiffFields()
        BindDefendantFields()
        BindCaretakerFields()
        BindChildFields()

        ShowCase()
        ShowPlaintiff()
        ShowDefendant()
        ShowCaretaker()
        RefreshChildList()
    End Sub

    ''' <summary>
    ''' Behaviour depends on the form's Tag. When Tag is Nothing a three-way confirmation dialog
    ''' decides whether to delete the case, save it or stay; otherwise only a yes/no exit question
    ''' is asked and nothing is deleted or saved.
    ''' </summary>
    Private Sub CaseWizard_CancelClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.CancelClick
        LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        If Me.Tag Is Nothing Then
            Dim result As DialogResult
            Using dlgConfirm As New dlgConfirmExit
                result = dlgConfirm.ShowDialog()
            End Using

            ' On No the case record is deleted. A failed delete is logged and reported, but
            ' e.Cancel is left unset, so the wizard still closes.
            If result = Windows.Forms.DialogResult.No Then
                'delete temp objects
                Try
                    m_case.Delete()
                Catch ex As Exception
                    My.Application.Log.WriteException(ex)
                    XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbNewLine & vbNewLine & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' The flag is set on discard, on a Yes save, on a confirmed exit and on Finish.
                ' It is not set after a refusal or a cancelled prompt.
                m_cancelClicked = True
            ElseIf result = Windows.Forms.DialogResult.Yes Then
                ' On Yes the case goes through SaveCase. If that throws, e.Cancel keeps the wizard
                ' open and Exit Sub skips both the folder creation and the flag.
                Try
                    SaveCase()
                Catch ex As Exception
                    XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End Try
                ' A default folder is made only when the default-folder option is checked and the
                ' case has a nonzero index; And evaluates both sides before the test.
                If optDefaultCaseFolder.Checked And m_case.index <> 0 Then CreateDefaultCaseFolder()
                m_cancelClicked = True
            Else
                ' Any result other than Yes or No keeps the wizard open with nothing deleted or
                ' saved.
                e.Cancel = True
            End If
        Else
            ' With Tag set, Yes closes without saving anything here, and No keeps the wizard open.
            Dim exit_result As DialogResult = XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If exit_result = Windows.Forms.DialogResult.Yes Then
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If
        End If


    End Sub

    ''' <summary>
    ''' Finish first deals with unsaved changes to the current child. Cancel stops the finish
    ''' entirely, Yes saves the child, and No leaves the changes unsaved and carries on. The case is
    ''' then written with m_case.Save directly, while the Cancel path and the marriage page go
    ''' through SaveCase.
    ''' </summary>
    Private Sub CaseWizard_FinishClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.FinishClick
        LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        If m_currentChild.hasChanged Then
            Dim result As DialogResult
            result = XtraMessageBox.Show("Save changes to the current child before exiting?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If result = Windows.Forms.DialogResult.Cancel Then
                'dont do anything
                e.Cancel = True
                Exit Sub
            ElseIf result = Windows.Forms.DialogResult.Yes Then
                SaveChild()
            End If
        End If

        'save case
        Try
            m_case.Save()
        Catch ex As Exception
            ' A failed save is reported and cancels Finish, so the folder check below is skipped.
            XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try

        ' Same folder rule as on Cancel: default-folder option checked and a nonzero case index.
        If optDefaultCaseFolder.Checked And m_case.index <> 0 Then CreateDefaultCaseFolder()
        m_cancelClicked = True
    End Sub

    ''' <summary>
    ''' Builds CasesPath, then state, then aop, then index as nested folders; with CasesPath
    ''' "C:\Cases", state "XX", aop "D" and index 42 the result is C:\Cases\XX\D\42. An existing
    ''' folder is left as it is. CreateDirectory also creates any missing parent folders, and a
    ''' failure is only reported, so the caller still closes.
    ''' </summary>
    Private Sub CreateDefaultCaseFolder()
        Dim folder As String = My.Settings.CasesPath
        folder = Path.Combine(folder, m_case.state)
        folder = Path.Combine(folder, m_case.aop)
        folder = Path.Combine(folder, CStr(m_case.index))

        If Not My.Computer.FileSystem.DirectoryExists(folder) Then
            Try
                My.Computer.FileSystem.CreateDirectory(folder)
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem creating the default folder for your case: " & vbNewLine & vbNewLine & ex.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Only forward moves are checked and saved, keyed on the name of the page being left; the
    ''' backward branch is empty, so going back never validates or saves. Pages other than the three
    ''' named ones pass through unchanged.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(sender As Object, e As DevExpress.XtraWizard.WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging
        If e.Direction = DevExpress.XtraWizard.Direction.Forward Then
            Select Case e.PrevPage.Name
                Case "WizardPageCase"
                    'validate input
                    If txtCaseName.Text.Length = 0 Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Case Name Required"
                        ' The tip is shown twice, first for one millisecond and then for five
                        ' seconds, and the second call is the one that stays on screen.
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
                    Else
                        ' Folder checks apply only to the custom-folder option: the path must be
                        ' non-empty and must name an existing directory.
                        If optCustomCaseFolder.Checked Then
                            If txtCustomCaseFolder.Text.Length = 0 Then
                                tipWizard.ToolTipIcon = ToolTipIcon.Info
                                tipWizard.ToolTipTitle = "Folder Required"
                                ' The message quotes the default-folder option's own caption, so
                                ' it follows any change to that text.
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
                    End If
                    ' Past validation, the page's values are copied into m_case before it is
                    ' saved.
                    m_case.active = optCaseActive.Checked
                    If cmbCaseAttorney.SelectedItem IsNot Nothing Then
                        ' The case stores the selected attorney's bboNum, not the Attorney object.
                        m_case.aReference = CType(cmbCaseAttorney.SelectedItem, Attorney).bboNum
                    End If
                    ' custom1 holds "0" for the default folder or the custom path otherwise. If
                    ' neither option is checked, custom1 keeps its previous value.
                    If optDefaultCaseFolder.Checked Then
                        m_case.custom1 = "0"
                    End If
                    If optCustomCaseFolder.Checked Then
                        ' This condition repeats the validation above, so custom1 only receives a
                        ' path that exists when the page is left.
                        If txtCustomCaseFolder.Text.Length > 0 AndAlso My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                            m_case.custom1 = txtCustomCaseFolder.Text
                        End If
                    End If
                    ' The creation date is written as today's short date string each time this
                    ' page is left forward while Tag is Nothing, so going back and forward again
                    ' restamps it.
                    If Me.Tag Is Nothing Then
                        m_case.cCreationDate = Date.Today.ToShortDateString
                    End If
                    'save the case
                    Try
                        m_case.Save()
                    Catch ex As Exception
                        ' A failed save is reported and cancels the page change.
                        XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try
                ' The three party saves run before any custom5 value is read, so ocReference gets
                ' the value as it stands after those saves.
                Case "WizardPageParties"
                    SavePlaintiff()
                    SaveDefendant()
                    SaveCaretaker()
                    ' The mapping is crosswise: with the defendant option checked the case takes
                    ' the plaintiff's custom5, and with the plaintiff option checked it takes the
                    ' defendant's. With neither checked the reference is cleared.
                    If optCaseDefendant.Checked Then
                        m_case.ocReference = m_plaintiff.custom5
                    ElseIf optCasePlaintiff.Checked Then
                        m_case.ocReference = m_defendant.custom5
                    Else
                        m_case.ocReference = String.Empty
                    End If

                    'save the case
                    Try
                        m_case.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try
                ' The marriage page saves through SaveCase instead of m_case.Save; a failure is
                ' reported and keeps the wizard on this page.
                Case "WizardPageMarriage"
                    'save case
                    Try
                        SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbNewLine & vbNewLine & ex.Message & vbNewLine & vbNewLine & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try
            End Select
        ElseIf e.Direction = DevExpress.XtraWizard.Direction.Backward Then

        End If
    End Sub

    ''' <summary>
    ''' Opens the address dialog prefilled from the case's married-address fields. The state is
    ''' preselected only when an item exactly equals the stored abbreviation; otherwise the combo
    ''' starts with nothing selected. Fields are written back only on OK.
    ''' </summary>
    Private Sub EditMarriageAddress()
        Using dlg As New dlgAddress
            With dlg
                .txtAddress1.Text = m_case.marriedAddress1
                .txtAddress2.Text = m_case.marriedAddress2
                .txtCity.Text = m_case.marriedCity
                .txtZip.Text = m_case.marriedZip
                .txtCounty.Text = m_case.marriedCounty
                For Each State As String In .cmbState.Properties.Items
                    If State = m_case.marriedState Then
                        .cmbState.SelectedItem = State
                        Exit For
                    End If
                Next
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    m_case.marriedAddress1 = .txtAddress1.Text
                    m_case.marriedAddress2 = .txtAddress2.Text
                    m_case.marriedCity = .txtCity.Text
                    m_case.marriedZip = .txtZip.Text
                    m_case.marriedCounty = .txtCounty.Text
                    ' With no state selected both the abbreviation and the full name are cleared.
                    ' Otherwise the full name is looked up, and an empty lookup falls back to the
                    ' abbreviation; for "XX" with no full name found, marriedStateFull becomes
                    ' "XX".
                    If .cmbState.SelectedItem Is Nothing Then
                        m_case.marriedState = String.Empty
                        m_case.marriedStateFull = String.Empty
                    Else
                        m_case.marriedState = CStr(.cmbState.SelectedItem)
                        m_case.marriedStateFull = TL2Database.GetFullStateName(m_case.marriedState)
                        If m_case.marriedStateFull.Length = 0 Then
                            m_case.marriedStateFull = m_case.marriedState
                        End If
                    End If
                End If
            End With
        End Using
        ' The summary text box is refreshed after the dialog is disposed, whatever the dialog
        ' result, so on Cancel it simply shows the unchanged address.
        Me.txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString
    End Sub

    ''' <summary>
    ''' Same prefill, OK-only write-back and state fallback as the marriage address, applied to
    ''' m_plaintiff and its summary box.
    ''' </summary>
    Private Sub EditPlaintiffAddress()
        Using dlg As New dlgAddress
            With dlg
                .txtAddress1.Text = m_plaintiff.address1
                .txtAddress2.Text = m_plaintiff.address2
                .txtCity.Text = m_plaintiff.city
                .txtZip.Text = m_plaintiff.zip
                .txtCounty.Text = m_plaintiff.county
                For Each State As String In .cmbState.Properties.Items
                    If State = m_plaintiff.state Then
                        .cmbState.SelectedItem = State
                        Exit For
                    End If
                Next
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    m_plaintiff.address1 = .txtAddress1.Text
                    m_plaintiff.address2 = .txtAddress2.Text
                    m_plaintiff.city = .txtCity.Text
                    m_plaintiff.zip = .txtZip.Text
                    m_plaintiff.county = .txtCounty.Text
                    If .cmbState.SelectedItem Is Nothing Then
                        m_plaintiff.state = String.Empty
                        m_plaintiff.stateFull = String.Empty
                    Else
                        m_plaintiff.state = CStr(.cmbState.SelectedItem)
                        m_plaintiff.stateFull = TL2Database.GetFullStateName(m_plaintiff.state)
                        If m_plaintiff.stateFull.Length = 0 Then
                            m_plaintiff.stateFull = m_plaintiff.state
                        End If
                    End If
                End If
            End With
        End Using
        Me.txtPlaintiffAddress.Text = m_plaintiff.AddressString
    End Sub

    ''' <summary>
    ''' Same pattern as the plaintiff editor, applied to m_defendant.
    ''' </summary>
    Private Sub EditDefendantAddress()
        Using dlg As New dlgAddress
            With dlg
                .txtAddress1.Text = m_defendant.address1
                .txtAddress2.Text = m_defendant.address2
                .txtCity.Text = m_defendant.city
                .txtZip.Text = m_defendant.zip
                .txtCounty.Text = m_defendant.county
                For Each State As String In .cmbState.Properties.Items
                    If State = m_defendant.state Then
                        .cmbState.SelectedItem = State
                        Exit For
                    End If
                Next
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    m_defendant.address1 = .txtAddress1.Text
                    m_defendant.address2 = .txtAddress2.Text
                    m_defendant.city = .txtCity.Text
                    m_defendant.zip = .txtZip.Text
                    m_defendant.county = .txtCounty.Text
                    If .cmbState.SelectedItem Is Nothing Then
                        m_defendant.state = String.Empty
                        m_defendant.stateFull = String.Empty
                    Else
                        m_defendant.state = CStr(.cmbState.SelectedItem)
                        m_defendant.stateFull = TL2Database.GetFullStateName(m_defendant.state)
                        If m_defendant.stateFull.Length = 0 Then
                            m_defendant.stateFull = m_defendant.state
                        End If
                    End If
                End If
            End With
        End Using
        Me.txtDefendantAddress.Text = m_defendant.AddressString
    End Sub

    ''' <summary>
    ''' Same pattern as the plaintiff editor, applied to m_caretaker.
    ''' </summary>
    Private Sub EditCaretakerAddress()
        Using dlg As New dlgAddress
            With dlg
                .txtAddress1.Text = m_caretaker.address1
                .txtAddress2.Text = m_caretaker.address2
                .txtCity.Text = m_caretaker.city
                .txtZip.Text = m_caretaker.zip
                .txtCounty.Text = m_caretaker.county
                For Each State As String In .cmbState.Properties.Items
                    If State = m_caretaker.state Then
                        .cmbState.SelectedItem = State
                        Exit For
                    End If
                Next
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    m_caretaker.address1 = .txtAddress1.Text
                    m_caretaker.address2 = .txtAddress2.Text
                    m_caretaker.city = .txtCity.Text
                    m_caretaker.zip = .txtZip.Text
                    m_caretaker.county = .txtCounty.Text
                    If .cmbState.SelectedItem Is Nothing Then
                        m_caretaker.state = String.Empty
                        m_caretaker.stateFull = String.Empty
                    Else
                        m_caretaker.state = CStr(.cmbState.SelectedItem)
                        m_caretaker.stateFull = TL2Database.GetFullStateName(m_caretaker.state)
                        If m_caretaker.stateFull.Length = 0 Then
                            m_caretaker.stateFull = m_caretaker.state
                        End If
                    End If
                End If
            End With
        End Using
        Me.txtCaretakerAddress.Text = m_caretaker.AddressString
    End Sub

    ''' <summary>
    ''' Works like the other address editors for m_currentChild, except that county is neither
    ''' prefilled nor saved and its layout item is hidden before the dialog opens. Writing the
    ''' fields changes only the child object; the record is saved elsewhere, for example by Finish
    ''' when hasChanged is set.
    ''' </summary>
    Private Sub EditChildAddress()
        Using dlg As New dlgAddress
            With dlg
                .txtAddress1.Text = m_currentChild.address1
                .txtAddress2.Text = m_currentChild.address2
                .txtCity.Text = m_currentChild.city
                .txtZip.Text = m_currentChild.zip
                For Each State As String In .cmbState.Properties.Items
                    If State = m_currentChild.state Then
                        .cmbState.SelectedItem = State
                        Exit For
                    End If
                Next
                .CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    m_currentChild.address1 = .txtAddress1.Text
                    m_currentChild.address2 = .txtAddress2.Text
                    m_currentChild.city = .txtCity.Text
                    m_currentChild.zip = .txtZip.Text
                    If .cmbState.SelectedItem Is Nothing Then
                        m_currentChild.state = String.Empty
                        m_currentChild.stateFull = String.Empty
                    Else
                        m_currentChild.state = CStr(.cmbState.SelectedItem)
                        m_currentChild.stateFull = TL2Database.GetFullStateName(m_currentChild.state)
                        If m_currentChild.stateFull.Length = 0 Then
                            m_currentChild.stateFull = m_currentChild.state
                        End If
                    End If
                End If
            End With
        End Using
        Me.txtChildAddress.Text = m_currentChild.AddressString
    End Sub

    ''' <summary>
    ''' The edit button and a double-click on the child address box both log the event and then open
    ''' the same editor.
    ''' </summary>
    Private Sub txtChildAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildAddress.ButtonClick
        LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditChildAddress()
    End Sub

    Private Sub txtChildAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtChildAddress.DoubleClick
        LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditChildAddress()
    End Sub

End Class
