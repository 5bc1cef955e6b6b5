' Shows and edits one divorce case through a wizard, using the objects m_case, m_plaintiff,
' m_defendant and m_currentChild. When the form is shown, text controls are first bound to those
' objects' properties; the remaining controls are then filled by hand, and the child list is
' loaded. Each forward move saves the page just left: the case page after validation, the parties
' page along with the opposing-counsel reference, and the marriage page through SaveCase. Cancel
' and Finish decide whether the case is deleted or saved, may create a default case folder, and
' set m_cancelClicked. Only when Me.Tag is Nothing is a creation date stamped and the case offered
' for deletion on Cancel.
Imports System.ComponentModel
Imports BranoBexDB
Imports BranoBexDB.TL2Database
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraWizard
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.Reflection
Imports BranoBexDB.Divorce
Imports BranoBexDB.Divorce.Common
Imports GemBox
Imports GemBox.Document
Imports GemBox.Document.Tables

Partial Public Class frmMADivorce
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Case Info Page Methods "
    ''' <summary>
    ''' Fills the plaintiff controls from m_plaintiff. custom5 holds a reference that is looked up
    ''' first as a firm attorney and otherwise as opposing counsel. A gender of "0" checks Female
    ''' and "1" checks Male; any other value leaves both options as they were.
    ''' </summary>
    Private Sub ShowPlaintiff()
        txtPlaintiffName.Text = m_plaintiff.fullName
        txtPlaintiffAddress.Text = m_plaintiff.AddressString
        ' A missing or unparsable date of birth blanks the editor with an empty string instead of
        ' passing bad text to the date control.
        If IsDate(m_plaintiff.dob) Then
            dtPlaintiffDOB.EditValue = m_plaintiff.dob
        Else
            dtPlaintiffDOB.EditValue = String.Empty
        End If
        If m_plaintiff.gender = "0" Then
            optPlaintiffFemale.Checked = True
        ElseIf m_plaintiff.gender = "1" Then
            optPlaintiffMale.Checked = True
        End If
        If Attorney.IsAttorneyInMyFirm(m_plaintiff.custom5) Then
            txtPlaintiffAttorney.Text = Attorney.GetAttorney(m_plaintiff.custom5).fullName
        Else
            ' The new instance is replaced at once by the lookup result, and the test below treats
            ' an id of 0 as no counsel found.
            Dim counsel As New OpposingCounsel
            counsel = OpposingCounsel.GetOpposingCounsel(m_plaintiff.custom5)
            ' Falls back to the case's counsel reference only when custom5 found no counsel and the
            ' client is the defendant. When
            ' that lookup succeeds, custom5 is repaired in memory so a later save keeps the link.
            If counsel.id = 0 And m_case.clientPosition = "Defendant" And m_case.ocReference.Length > 0 Then
                counsel = OpposingCounsel.GetOpposingCounsel(m_case.ocReference)
                If counsel.id <> 0 Then
                    m_plaintiff.custom5 = m_case.ocReference
                End If
            End If
            txtPlaintiffAttorney.Text = counsel.fullName
        End If
    End Sub

    ''' <summary>
    ''' Rebinds the child detail controls to whatever m_currentChild is now. A binding keeps the
    ''' object it was given, so this must run again after m_currentChild is replaced. Each Clear
    ''' comes first because WinForms rejects a second binding to the same Text property.
    ''' OnPropertyChanged writes every keystroke into the child object at once.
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
    ''' Same clear-then-bind pattern for the plaintiff's phone, email and SSN, so repeated calls
    ''' after m_plaintiff changes do not throw on duplicate bindings.
    ''' </summary>
    Private Sub BindPlaintiffFields()
        txtPlaintiffPhone.DataBindings.Clear()
        txtPlaintiffPhone.DataBindings.Add(New Binding("Text", m_plaintiff, "phone", False, DataSourceUpdateMode.OnPropertyChanged))

        txtPlaintiffEmail.DataBindings.Clear()
        txtPlaintiffEmail.DataBindings.Add(New Binding("Text", m_plaintiff, "email", False, DataSourceUpdateMode.OnPropertyChanged))

        txtPlaintiffSSN.DataBindings.Clear()
        txtPlaintiffSSN.DataBindings.Add(New Binding("Text", m_plaintiff, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub

    ''' <summary>
    ''' Same pattern for the defendant, bound to m_defendant as it is at call time.
    ''' </summary>
    Private Sub BindDefendantFields()
        txtDefendantPhone.DataBindings.Clear()
        txtDefendantPhone.DataBindings.Add(New Binding("Text", m_defendant, "phone", False, DataSourceUpdateMode.OnPropertyChanged))

        txtDefendantEmail.DataBindings.Clear()
        txtDefendantEmail.DataBindings.Add(New Binding("Text", m_defendant, "email", False, DataSourceUpdateMode.OnPropertyChanged))

        txtDefendantSSN.DataBindings.Clear()
        txtDefendantSSN.DataBindings.Add(New Binding("Text", m_defendant, "ssn", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    ''' <summary>
    ''' Copies the case values that have no data binding from the controls into m_case, then saves
    ''' it. Bound fields such as the name and docket are already in m_case. The attorney is stored
    ''' by bboNum, and only when the selection really is an Attorney.
    ''' </summary>
    Private Sub SaveCase()
        If cmbCaseAttorney.SelectedItem IsNot Nothing And TypeOf cmbCaseAttorney.SelectedItem Is Attorney Then
            m_case.aReference = CType(cmbCaseAttorney.SelectedItem, Attorney).bboNum
        End If
        m_case.active = optCaseActive.Checked
        ' Division is always overwritten with the county, so any separate division value is lost
        ' on each save.
        m_case.division = m_case.county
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
        ' custom1 keeps a path only if the custom option is on and the folder exists right now.
        ' Any other choice stores an empty string here.
        If optCustomCaseFolder.Checked Then
            If txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                m_case.custom1 = txtCustomCaseFolder.Text
            Else
                m_case.custom1 = String.Empty
            End If
        Else
            m_case.custom1 = String.Empty
        End If
        ' Dates are stored as the editors' display text; an empty editor saves an empty string.
        m_case.marriedLastDate = dtCaseDLL.Text
        m_case.dateOfMarriage = dtCaseDOM.Text
        m_case.service_date = dtServiceDate.Text
        ' The state combo is also bound to stateOfMarriage, but the selected item wins here. If
        ' GetFullStateName returns an empty string for the abbreviation, the abbreviation is
        ' stored in both fields.
        If cmbCaseMarriageState.SelectedItem Is Nothing Then
            m_case.stateOfMarriage = String.Empty
            m_case.stateOfMarriageFull = String.Empty
        Else
            m_case.stateOfMarriage = cmbCaseMarriageState.SelectedItem
            m_case.stateOfMarriageFull = GetFullStateName(m_case.stateOfMarriage)
            If m_case.stateOfMarriageFull.Length = 0 Then m_case.stateOfMarriageFull = m_case.stateOfMarriage
        End If
        m_case.Save()

    End Sub

    ''' <summary>
    ''' Fills the case controls that bindings do not cover. The attorney is matched by bboNum
    ''' against the combo's items, so those items must be loaded first. With no match, the current
    ''' selection stays, which may be the single attorney LoadMyAttorneys picked.
    ''' </summary>
    Private Sub ShowCase()
        For Each a As Attorney In cmbCaseAttorney.Properties.Items
            If a.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = a
                Exit For
            End If
        Next
        ' Both radio buttons are set explicitly so neither option keeps a stale designer default.
        optCaseActive.Checked = m_case.active
        optCaseInactive.Checked = Not m_case.active
        ' Any position other than exactly "Plaintiff" or "Defendant", including empty, shows as
        ' Neither.
        If m_case.clientPosition = "Plaintiff" Then
            optCasePlaintiff.Checked = True
        ElseIf m_case.clientPosition = "Defendant" Then
            optCaseDefendant.Checked = True
        Else
            optCaseNeither.Checked = True
        End If

        ' A stored custom folder that no longer exists is not shown; the folder options then stay
        ' as they were.
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If

        ' Each date goes through IsDate, so stored text that cannot be read as a date shows as
        ' blank instead of failing.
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

        If IsDate(m_case.service_date) Then
            dtServiceDate.EditValue = m_case.service_date
        Else
            dtServiceDate.EditValue = String.Empty
        End If
        ' The last-married address is kept as separate fields, and this text box shows only their
        ' combined string.
        txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString

    End Sub

    ''' <summary>
    ''' Binds the case text fields to m_case. Unlike the other Bind methods, nothing is cleared
    ''' first, so a second call would add duplicate Text bindings that WinForms rejects. Only Shown
    ''' calls it in this file.
    ''' </summary>
    Private Sub BindCaseFields()
        txtCaseName.DataBindings.Add(New Binding("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged))

        cmbCaseCounty.DataBindings.Add(New Binding("Text", m_case, "county", False, DataSourceUpdateMode.OnPropertyChanged))

        txtCaseDocket.DataBindings.Add(New Binding("Text", m_case, "docketNo", False, DataSourceUpdateMode.OnPropertyChanged))

        txtCaseMarriageCity.DataBindings.Add(New Binding("Text", m_case, "cityOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))

        cmbCaseMarriageState.DataBindings.Add(New Binding("Text", m_case, "stateOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))

        txtCaseMarriageCounty.DataBindings.Add(New Binding("Text", m_case, "countyOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    ''' <summary>
    ''' Rebuilds the child list for the current case from storage. Each item's Tag holds its Child
    ''' object.
    ''' </summary>
    Private Sub RefreshChildList()
        lstChildren.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        ' Items are collected first and added with one AddRange inside BeginUpdate/EndUpdate, so
        ' the list redraws once instead of once per child.
        lstChildren.BeginUpdate()
        Dim LVItems As New List(Of ListViewItem)
        Dim children As New ArrayList
        children = Child.GetChildren(m_case.index)
        For Each childItem As Child In children
            Dim LI As New ListViewItem
            LI.Tag = childItem
            LI.Text = childItem.fullName
            LVItems.Add(LI)
        Next
        lstChildren.Items.AddRange(LVItems.ToArray)
        ' With no children, columns size to their headers so they do not collapse to zero width.
        ' Otherwise they size to their content.
        For Each item As ColumnHeader In lstChildren.Columns
            If lstChildren.Items.Count = 0 Then
                item.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                item.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next
        lstChildren.Sort()
        lstChildren.EndUpdate()
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Refills the attorney combo with the firm's attorneys. When exactly one exists, it is
    ''' preselected so the case page's attorney check passes without a choice.
    ''' </summary>
    Private Sub LoadMyAttorneys()
        Dim myAttorneys As ArrayList = Attorney.GetAttorneys
        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(myAttorneys)
        If cmbCaseAttorney.Properties.Items.Count = 1 Then
            cmbCaseAttorney.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Loads state abbreviations for the child's birth state; the list is cleared first so repeated
    ''' calls do not duplicate entries.
    ''' </summary>
    Private Sub LoadChildBirthStateList()
        cmbChildBirthState.Properties.Items.Clear()
        cmbChildBirthState.Properties.Items.AddRange(GetStateAbbreviations)
    End Sub


    ''' <summary>
    ''' Same list for the marriage state. SaveCase stores the selected abbreviation and derives the
    ''' full name from it.
    ''' </summary>
    Private Sub LoadPlaceOfMarriageStateList()
        cmbCaseMarriageState.Properties.Items.Clear()
        cmbCaseMarriageState.Properties.Items.AddRange(GetStateAbbreviations)
    End Sub

    ''' <summary>
    ''' Bindings are attached before the Show calls so bound controls already display object values.
    ''' The Show calls then fill the unbound controls, and the child list loads last.
    ''' </summary>
    Private Sub frmMADivorce_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        BindCaseFields()
        BindPlaintiffFields()
        BindDefendantFields()
        BindChildFields()
        ShowCase()
        ShowPlaintiff()
        ShowDefendant()
        RefreshChildList()
    End Sub

#Region " Wizard Page Methods "
    ''' <summary>
    ''' Handles Cancel in two ways. When Tag is Nothing, a three-way dialog chooses between deleting
    ''' the case, saving it, or staying in the wizard. Otherwise a yes/no confirmation closes
    ''' without saving or deleting. Data saved by earlier page moves stays in storage on that path.
    ''' </summary>
    Private Sub CaseWizard_CancelClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.CancelClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If Me.Tag Is Nothing Then
            Dim res As DialogResult
            Using dlg As New dlgConfirmExit
                res = dlg.ShowDialog
            End Using
            If res = Windows.Forms.DialogResult.No Then
                'don't save
                Try
                    ' Earlier forward moves may already have written the case, so declining to
                    ' save deletes it.
                    m_case.Delete()
                Catch exCancel As Exception
                    My.Application.Log.WriteException(exCancel)
                    DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" + vbNewLine + vbNewLine + exCancel.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' Set even when the delete failed, so the wizard still closes after the error is
                ' shown.
                m_cancelClicked = True
            ElseIf res = Windows.Forms.DialogResult.Yes Then
                'save changes
                Try
                    SaveCase()
                Catch exQ As Exception
                    DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" + vbNewLine + vbNewLine + exQ.Message + vbNewLine + vbNewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' A save failure keeps the wizard open so the user can retry or choose again.
                    e.Cancel = True
                    Exit Sub
                End Try
                ' The default folder name uses the case index, so it is created only once the
                ' index is nonzero.
                If optDefaultCaseFolder.Checked And m_case.index <> 0 Then CreateDefaultCaseFolder()
                m_cancelClicked = True
            Else
                ' Any other result, such as closing the dialog, cancels the Cancel and keeps the
                ' wizard open.
                e.Cancel = True
            End If
        Else
            If DevExpress.XtraEditors.XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then
                m_cancelClicked = True
            Else
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Finish first deals with unsaved edits to the current child: Cancel aborts Finish, Yes saves
    ''' the child, and No discards the edits. It then calls m_case.Save directly, not SaveCase, so
    ''' control values reach m_case only through bindings and earlier page changes.
    ''' </summary>
    Private Sub CaseWizard_FinishClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.FinishClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If m_currentChild.hasChanged Then
            Dim r = DevExpress.XtraEditors.XtraMessageBox.Show("Save changes to the current child before exiting?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If r = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub
            ElseIf r = Windows.Forms.DialogResult.Yes Then
                SaveChild()
            End If
        End If
        ' A failed save is reported and cancels Finish, so the wizard stays open.
        Try
            m_case.Save()
        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" + vbNewLine + vbNewLine + ex.Message + vbNewLine + vbNewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try
        If optDefaultCaseFolder.Checked And m_case.index <> 0 Then CreateDefaultCaseFolder()
        ' Marks the close as handled the same way as a completed Cancel.
        m_cancelClicked = True
    End Sub

    ''' <summary>
    ''' Builds CasesPath\state\aop\index and creates it if absent. For example, an index of 42 ends
    ''' the path in a folder named 42. A creation failure is only reported, and closing continues.
    ''' </summary>
    Private Sub CreateDefaultCaseFolder()
        Dim fp As String
        fp = My.Settings.CasesPath
        fp = System.IO.Path.Combine(fp, m_case.state)
        fp = System.IO.Path.Combine(fp, m_case.aop)
        fp = System.IO.Path.Combine(fp, m_case.index)
        If Not My.Computer.FileSystem.DirectoryExists(fp) Then
            Try
                My.Computer.FileSystem.CreateDirectory(fp)
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem creating the default folder for your case: " + vbNewLine + vbNewLine + ex.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Validates and saves the page being left, chosen by e.PrevPage.Name, so renaming a wizard
    ''' page silently skips its save. Backward moves do nothing.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(sender As Object, e As WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging
        If e.Direction = Direction.Forward Then
            Select Case e.PrevPage.Name
                Case "WizardPageCase"
                    ' Checks run in order: case name, attorney, then the custom folder. The first
                    ' failure shows a tip on the offending control, cancels the move, and stops.
                    If txtCaseName.Text.Length = 0 Then
                        tipWizard.ToolTipIcon = ToolTipIcon.Info
                        tipWizard.ToolTipTitle = "Case Name Required"
                        tipWizard.Show("You must enter a name for your case before you can continue.", txtCaseName, 1)
                        ' The second Show call sets the visible duration: 5000 ms here and 8000 ms
                        ' for the longer folder messages.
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
                            tipWizard.Show("You must select a folder for this case before you can continue." + vbNewLine + vbNewLine + "If you don't want to use a custom folder for this case, choose the " + vbNewLine + "'" + optDefaultCaseFolder.Text + "'" + vbNewLine + "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("You must select a folder for this case before you can continue." + vbNewLine + vbNewLine + "If you don't want to use a custom folder for this case, choose the " + vbNewLine + "'" + optDefaultCaseFolder.Text + "'" + vbNewLine + "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        ElseIf Not My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Invalid Folder"
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " + vbNewLine + "select a folder for this case before you can continue." + vbNewLine + vbNewLine + "If you don't want to use a custom folder for this case, choose the " + vbNewLine + "'" + optDefaultCaseFolder.Text + "'" + vbNewLine + "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " + vbNewLine + "select a folder for this case before you can continue." + vbNewLine + vbNewLine + "If you don't want to use a custom folder for this case, choose the " + vbNewLine + "'" + optDefaultCaseFolder.Text + "'" + vbNewLine + "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True
                            Exit Sub
                        End If
                    End If
                    ' Copies the case-page choices into m_case before saving. Choosing the default
                    ' folder stores "0" in custom1 at this point.
                    m_case.active = optCaseActive.Checked
                    If cmbCaseAttorney.SelectedItem IsNot Nothing Then m_case.aReference = CType(cmbCaseAttorney.SelectedItem, Attorney).bboNum
                    If optDefaultCaseFolder.Checked Then m_case.custom1 = "0"
                    If optCustomCaseFolder.Checked Then
                        If txtCustomCaseFolder.Text.Length > 0 AndAlso My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                            m_case.custom1 = txtCustomCaseFolder.Text
                        End If
                    End If
                    ' The creation date is stamped only when Tag is Nothing, as a short date
                    ' string in the current culture.
                    If Me.Tag Is Nothing Then m_case.cCreationDate = Date.Today.ToShortDateString
                    ' Save failures are reported and cancel the page change.
                    Try
                        m_case.Save()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" + vbNewLine + vbNewLine + ex.Message + vbNewLine + vbNewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Only on this page does a save failure cancel the move; the parties and
                        ' marriage pages report the error and still move forward.
                        e.Cancel = True
                    End Try
                ' The opposing-counsel reference is copied from the party opposite the client. If
                ' the client is the defendant, it comes from the plaintiff's custom5, and vice
                ' versa. With Neither chosen, it is cleared.
                Case "WizardPageParties"
                    SavePlaintiff()
                    SaveDefendant()
                    If optCaseDefendant.Checked Then
                        m_case.ocReference = m_plaintiff.custom5
                    ElseIf optCasePlaintiff.Checked Then
                        m_case.ocReference = m_defendant.custom5
                    Else
                        m_case.ocReference = String.Empty
                    End If
                    Try
                        m_case.Save()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" + vbNewLine + vbNewLine + ex.Message + vbNewLine + vbNewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                ' The marriage page saves through SaveCase, which also re-reads the attorney,
                ' position, folder and date controls from the earlier pages.
                Case "WizardPageMarriage"
                    Try
                        SaveCase()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving your case:" + vbNewLine + vbNewLine + ex.Message + vbNewLine + vbNewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                Case Else
            End Select
        Else
            Select Case e.Direction
                Case Else
            End Select
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Edits the last-married address in a modal dialog preloaded from m_case. The state is
    ''' preselected only on an exact match with one of the dialog's items. OK copies every field
    ''' back and derives the full state name, falling back to the abbreviation. Cancel leaves m_case
    ''' untouched. Nothing is saved here; a later Save persists the change. The summary text box is
    ''' refreshed after either choice.
    ''' </summary>
    Private Sub EditMarriageAddress()
        Using dlg As New dlgAddress
            dlg.txtAddress1.Text = m_case.marriedAddress1
            dlg.txtAddress2.Text = m_case.marriedAddress2
            dlg.txtCity.Text = m_case.marriedCity
            dlg.txtZip.Text = m_case.marriedZip
            dlg.txtCounty.Text = m_case.marriedCounty
            For Each s As String In dlg.cmbState.Properties.Items
                If s = m_case.marriedState Then
                    dlg.cmbState.SelectedItem = s
                    Exit For
                End If
            Next
            If dlg.ShowDialog = System.Windows.Forms.DialogResult.OK Then
                m_case.marriedAddress1 = dlg.txtAddress1.Text
                m_case.marriedAddress2 = dlg.txtAddress2.Text
                m_case.marriedCity = dlg.txtCity.Text
                m_case.marriedZip = dlg.txtZip.Text
                m_case.marriedCounty = dlg.txtCounty.Text
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_case.marriedState = String.Empty
                    m_case.marriedStateFull = String.Empty
                Else
                    m_case.marriedState = dlg.cmbState.SelectedItem
                    m_case.marriedStateFull = GetFullStateName(m_case.marriedState)
                    If m_case.marriedStateFull.Length = 0 Then m_case.marriedStateFull = m_case.marriedState
                End If
            End If
        End Using
        txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString
    End Sub

#End Region

End Class
