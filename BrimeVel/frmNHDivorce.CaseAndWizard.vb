' Drives the case pages of the divorce wizard form: it loads lookup lists, binds and shows the
' current case (m_case), its parties and children, and writes edits back. The Shown handler binds
' fields first and then fills the unbound controls, so the case object and the screen start in
' step. As the user moves forward, SelectedPageChanging validates the case page and saves m_case
' after the case, parties and marriage pages, so work is persisted page by page. Cancel and Finish
' decide whether that saved work is kept, deleted or saved once more, and may create a default
' case folder once the case has an index. The address routines edit one address at a time through
' dlgAddress and refresh its summary text.
#Region " Imports "

Imports BranoBexDB.Divorce.Common
Imports BranoBexDB.Divorce.NewHampshire

Imports BranoBexDB
Imports DevExpress.XtraEditors
Imports DevExpress.XtraWizard
Imports System.Collections.Generic
Imports System.ComponentModel
Imports Microsoft.VisualBasic

Imports System.Windows.Forms
Imports DevExpress.XtraLayout

#End Region

Partial Public Class frmNHDivorce
    Inherits XtraForm

#Region " Case Page Methods "

    ''' <summary>
    ''' Copies the case values that are not data-bound into their controls: attorney, active state,
    ''' client position, case folder, marriage dates and the marriage address summary.
    ''' </summary>
    Private Sub ShowCase()

        '##
        '## Attorney Handling Case
        '##
        For Each atty As Attorney In Me.cmbCaseAttorney.Properties.Items
            ' Attorneys are matched by bboNum against aReference; if none matches, the combo keeps
            ' whatever it already had selected, such as the single-attorney default set when the
            ' list is loaded.
            If atty.bboNum = m_case.aReference Then
                Me.cmbCaseAttorney.SelectedItem = atty
                Exit For
            End If
        Next

        '##
        '## Active Case or Inactive
        '##
        Me.optCaseActive.Checked = m_case.active
        ' Both options are set explicitly so the pair always reflects active, whichever one the
        ' designer had checked.
        Me.optCaseInactive.Checked = Not m_case.active

        '##
        '## Case Party Position
        '##
        If m_case.clientPosition = "Petitioner" Then

            ' Petitioner maps to the plaintiff option and Respondent to the defendant option; any
            ' other value, including an empty one, falls through to Neither.
            Me.optCasePlaintiff.Checked = True

        ElseIf m_case.clientPosition = "Respondent" Then

            Me.optCaseDefendant.Checked = True

        Else

            Me.optCaseNeither.Checked = True

        End If

        '###################################################################################
        '### Default / Custom Case Folder
        '###################################################################################
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then

            ' A custom folder is restored only when a path is stored and that folder still exists
            ' on disk; otherwise the folder options are left as they were.
            Me.optCustomCaseFolder.Checked = True
            Me.txtCustomCaseFolder.Text = m_case.custom1

        End If

        '##
        '## Marriage Dates and Address
        '##
        If IsDate(m_case.dateOfMarriage) Then
            ' IsDate guards the date editors: a stored value that does not parse as a date clears
            ' the editor with an empty string instead of failing.
            Me.dtCaseDOM.EditValue = m_case.dateOfMarriage
        Else
            Me.dtCaseDOM.EditValue = String.Empty
        End If

        If IsDate(m_case.marriedLastDate) Then
            Me.dtCaseDLL.EditValue = m_case.marriedLastDate
        Else
            Me.dtCaseDLL.EditValue = String.Empty
        End If

        ' The married-last address is shown as a single summary string; it is changed through
        ' EditMarriageAddress, not typed here.
        Me.txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString

    End Sub

#Region " Data Binding Methods "

    ''' <summary>
    ''' Binds the case page text controls straight to m_case properties. With OnPropertyChanged each
    ''' edit is written to m_case at once, so the page-changing and save code can read m_case
    ''' without copying values from the controls. A control accepts only one binding per property,
    ''' so this must run once per form instance.
    ''' </summary>
    Private Sub BindCaseFields()

        '//
        '//   Case Info ...
        '//

        'name
        Me.txtCaseName.DataBindings.Add( _
            New Binding("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged))

        'county (filed in)
        Me.cmbCaseCounty.DataBindings.Add( _
            New Binding("Text", m_case, "county", False, DataSourceUpdateMode.OnPropertyChanged))

        'docket#
        Me.txtCaseDocket.DataBindings.Add( _
            New Binding("Text", m_case, "docketNo", False, DataSourceUpdateMode.OnPropertyChanged))

        'case caption
        Me.txtCaseCaption.DataBindings.Add( _
            New Binding("Text", m_case, "custom3", False, DataSourceUpdateMode.OnPropertyChanged))

        'court name
        Me.txtCourtName.DataBindings.Add( _
            New Binding("Text", m_case, "division", False, DataSourceUpdateMode.OnPropertyChanged))

        'city
        Me.txtCaseMarriageCity.DataBindings.Add( _
            New Binding("Text", m_case, "cityOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))

        'state
        Me.cmbCaseMarriageState.DataBindings.Add( _
            New Binding("Text", m_case, "stateOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))

        'county
        Me.txtCaseMarriageCounty.DataBindings.Add( _
            New Binding("Text", m_case, "countyOfMarriage", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the children list from the database for m_case.index. Each item's Tag holds its
    ''' Child object so the object can be recovered from a selected item. Items are collected first
    ''' and added in one AddRange inside BeginUpdate and EndUpdate, under a wait cursor, so the list
    ''' is not redrawn for each child.
    ''' </summary>
    Private Sub RefreshChildList()

        '//
        '//   Clear out and Reload the list of children for this case
        '//
        Me.lstChildren.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        Me.lstChildren.BeginUpdate()

        Dim itmList As New List(Of ListViewItem)

        Dim clist As New ArrayList
        ' GetChildren returns an untyped ArrayList; the loop below casts each element to Child.
        clist = BranoBexDB.Divorce.Common.Child.GetChildren(m_case.index)
        For Each c As Child In clist

            Dim itm As New ListViewItem
            itm.Tag = c
            itm.Text = c.fullName
            itmList.Add(itm)

        Next

        Me.lstChildren.Items.AddRange(itmList.ToArray)

        ' With no children the columns size to their headers, since sizing to empty content would
        ' shrink them; otherwise they size to fit the names.
        For Each header As ColumnHeader In Me.lstChildren.Columns
            If Me.lstChildren.Items.Count = 0 Then
                header.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                header.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        ' Sort applies the list view's own sort settings once all items are in.
        Me.lstChildren.Sort()
        Me.lstChildren.EndUpdate()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Fills the attorney combo from the database; ShowCase can only select an attorney present in
    ''' these items, and the case page requires one to be selected before moving on.
    ''' </summary>
    Private Sub LoadMyAttorneys()

        Dim attyList As ArrayList = Attorney.GetAttorneys()

        'Attorney handling case
        Me.cmbCaseAttorney.Properties.Items.Clear()
        Me.cmbCaseAttorney.Properties.Items.AddRange(attyList)

        ' With exactly one attorney it is preselected so the user need not pick it; with zero or
        ' several the selection is left empty.
        If Me.cmbCaseAttorney.Properties.Items.Count = 1 Then Me.cmbCaseAttorney.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' Clearing before AddRange keeps repeated calls from duplicating the state abbreviations.
    ''' </summary>
    Private Sub LoadChildBirthStateList()

        Me.cmbChildBirthState.Properties.Items.Clear()
        Me.cmbChildBirthState.Properties.Items.AddRange(TL2Database.GetStateAbbreviations())

    End Sub

    ''' <summary>
    ''' Clearing before AddRange keeps repeated calls from duplicating the state abbreviations.
    ''' </summary>
    Private Sub LoadPlaceOfMarriageStateList()

        Me.cmbCaseMarriageState.Properties.Items.Clear()
        Me.cmbCaseMarriageState.Properties.Items.AddRange(TL2Database.GetStateAbbreviations())

    End Sub

#End Region

    ''' <summary>
    ''' Bindings are added before the Show methods run, so bound controls take their values from the
    ''' objects first and the Show methods then fill the remaining unbound controls.
    ''' </summary>
    Private Sub frmNHDivorce_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown

        Me.BindCaseFields()
        Me.BindPlaintiffFields()
        Me.BindDefendantFields()
        Me.BindChildFields()

        'show the case info
        Me.ShowCase()

        'load the case parties
        Me.ShowPlaintiff()
        Me.ShowDefendant()

        'and show the case children
        Me.RefreshChildList()

    End Sub

    ''' <summary>
    ''' Handles Cancel. A form with no Tag is treated as a new case whose page-by-page saves may
    ''' need deleting; a tagged form is an existing case and only needs confirmation. Setting
    ''' e.Cancel keeps the wizard open, and m_cancelClicked is set on every path that lets it close.
    ''' </summary>
    Private Sub CaseWizard_CancelClick(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles CaseWizard.CancelClick

        ' Logs the handler's own name and the form name as a UI event.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        If Me.Tag Is Nothing Then

            'this is an unsaved divorce

            Dim confirm As DialogResult
            ' Using disposes the confirmation dialog as soon as its result has been read.
            Using dlg As New dlgConfirmExit
                confirm = dlg.ShowDialog()
            End Using

            ' No discards the case, deleting the rows saved while moving through pages; Yes saves
            ' and keeps it; any other result, such as closing the dialog, cancels the exit.
            If confirm = Windows.Forms.DialogResult.No Then

                'delete the work we've saved for the case
                Try
                    m_case.Delete()
                Catch ex As Exception
                    My.Application.Log.WriteException(ex)
                    ' A failed delete is logged and shown, but the exit still goes ahead.
                    XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" + ControlChars.NewLine + ControlChars.NewLine + ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                m_cancelClicked = True

            ElseIf confirm = Windows.Forms.DialogResult.Yes Then

                'save before exiting
                Try
                    ' Saving comes before the folder step because the default folder name uses
                    ' m_case.index, which must be nonzero.
                    Me.SaveCase()
                Catch ex As Exception
                    'nothing more can be done!
                    XtraMessageBox.Show("There was a problem saving your case:" + ControlChars.NewLine + ControlChars.NewLine + ex.Message + ControlChars.NewLine + ControlChars.NewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    ' A failed save keeps the wizard open so the user can retry or choose
                    ' differently.
                    e.Cancel = True
                    Exit Sub
                End Try

                'create the default case folder if selected and granted an index
                If Me.optDefaultCaseFolder.Checked And m_case.index <> 0 Then Me.CreateDefaultCaseFolder()
                m_cancelClicked = True

            Else

                e.Cancel = True

            End If

        Else

            'this is an edit of an existing case

            Dim confirm As DialogResult = XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            ' Existing cases have already been saved page by page, so leaving only needs a Yes or
            ' No; nothing is deleted or saved here.
            If confirm = Windows.Forms.DialogResult.Yes Then

                m_cancelClicked = True

            Else

                e.Cancel = True

            End If


        End If

    End Sub

    ''' <summary>
    ''' Finish saves any pending child edits, then saves the case. A failed case save is reported
    ''' and cancels Finish.
    ''' </summary>
    Private Sub CaseWizard_FinishClick(ByVal sender As System.Object, ByVal e As CancelEventArgs) Handles CaseWizard.FinishClick

        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)

        'is the current child object dirty?
        If m_currentChild.hasChanged Then


            ' Yes saves the child, No drops its pending edits and finishes anyway, and Cancel
            ' keeps the wizard open.
            Dim confirm As DialogResult = XtraMessageBox.Show("Save changes to the current child before exiting?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If confirm = Windows.Forms.DialogResult.Cancel Then

                ' Returning here skips the case save, so nothing is written when the user backs
                ' out.
                e.Cancel = True
                Return

            ElseIf confirm = Windows.Forms.DialogResult.Yes Then

                Me.SaveChild()

            End If

        End If

        'save the case 
        Try
            ' The case is saved after the child so Finish persists both; on failure Finish is
            ' cancelled and the folder step is skipped.
            Me.SaveCase()
        Catch ex As Exception
            'nothing can be done at this point!
            XtraMessageBox.Show("There was a problem saving your case:" + ControlChars.NewLine + ControlChars.NewLine + ex.Message + ControlChars.NewLine + ControlChars.NewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Return
        End Try

        'create the default case folder if selected and granted an index
        If Me.optDefaultCaseFolder.Checked And m_case.index <> 0 Then Me.CreateDefaultCaseFolder()

        ' Reached only after a successful save, so the wizard may close.
        m_cancelClicked = True

    End Sub

    ''' <summary>
    ''' Builds CasesPath, then state, aop and index as nested folders, so it needs a saved case with
    ''' a nonzero index; both callers check that first. For example, state S, aop A and index 42
    ''' give CasesPath\S\A\42. An existing folder is left alone, and a creation failure is only
    ''' reported, so closing continues.
    ''' </summary>
    Private Sub CreateDefaultCaseFolder()

        Dim defaultPath As String = My.Settings.CasesPath
        defaultPath = System.IO.Path.Combine(defaultPath, m_case.state)
        defaultPath = System.IO.Path.Combine(defaultPath, m_case.aop)
        defaultPath = System.IO.Path.Combine(defaultPath, CStr(m_case.index))

        If Not My.Computer.FileSystem.DirectoryExists(defaultPath) Then

            'create now
            Try
                My.Computer.FileSystem.CreateDirectory(defaultPath)
            Catch ex As Exception
                'nothing more we can do
                XtraMessageBox.Show("There was a problem creating the default folder for your case: " + ControlChars.NewLine + ControlChars.NewLine + ex.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Only forward moves are checked and saved, and the name of the page being left decides what
    ''' is done. Setting e.Cancel keeps the user on that page.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(ByVal sender As System.Object, ByVal e As WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging

        If e.Direction = Direction.Forward Then

            Select Case e.PrevPage.Name

                Case "WizardPageCase"

                    'make sure we have a case name
                    If Me.txtCaseName.Text.Length = 0 Then

                        ' Checks run in order (case name, attorney, custom folder) and the first
                        ' failure shows a balloon at the offending control and cancels. Each tip
                        ' is shown twice, first for 1 ms and then for its real duration; the
                        ' second call is the one that stays visible.
                        Me.tipWizard.ToolTipIcon = ToolTipIcon.Info
                        Me.tipWizard.ToolTipTitle = "Case Name Required"
                        Me.tipWizard.Show("You must enter a name for your case before you can continue.", Me.txtCaseName, 1)
                        Me.tipWizard.Show("You must enter a name for your case before you can continue.", Me.txtCaseName, 5000)

                        e.Cancel = True
                        Return

                    End If

                    'make sure we have an attorney
                    If Me.cmbCaseAttorney.SelectedItem Is Nothing Then

                        Me.tipWizard.ToolTipIcon = ToolTipIcon.Info
                        Me.tipWizard.ToolTipTitle = "Attorney Required"
                        Me.tipWizard.Show("You must select an attorney for this case before you can continue.", Me.cmbCaseAttorney, 1)
                        Me.tipWizard.Show("You must select an attorney for this case before you can continue.", Me.cmbCaseAttorney, 5000)

                        e.Cancel = True
                        Return

                    End If

                    'do we need to validate our case folder?
                    If Me.optCustomCaseFolder.Checked Then

                        ' A custom folder must be non-empty and must exist; the default-folder
                        ' option needs no check here.
                        If Me.txtCustomCaseFolder.Text.Length = 0 Then

                            Me.tipWizard.ToolTipIcon = ToolTipIcon.Info
                            Me.tipWizard.ToolTipTitle = "Folder Required"
                            Me.tipWizard.Show("You must select a folder for this case before you can continue." + ControlChars.NewLine + ControlChars.NewLine + "If you don't want to use a custom folder for this case, choose the " + ControlChars.NewLine + "'" + Me.optDefaultCaseFolder.Text + "'" + ControlChars.NewLine + "option instead.", Me.txtCustomCaseFolder, 1)
                            Me.tipWizard.Show("You must select a folder for this case before you can continue." + ControlChars.NewLine + ControlChars.NewLine + "If you don't want to use a custom folder for this case, choose the " + ControlChars.NewLine + "'" + Me.optDefaultCaseFolder.Text + "'" + ControlChars.NewLine + "option instead.", Me.txtCustomCaseFolder, 8000)

                            e.Cancel = True
                            Return

                        ElseIf Not My.Computer.FileSystem.DirectoryExists(Me.txtCustomCaseFolder.Text) Then

                            Me.tipWizard.ToolTipIcon = ToolTipIcon.Info
                            Me.tipWizard.ToolTipTitle = "Invalid Folder"
                            Me.tipWizard.Show("The folder you have selected is invalid or does not exist. You must " + ControlChars.NewLine + "select a folder for this case before you can continue." + ControlChars.NewLine + ControlChars.NewLine + "If you don't want to use a custom folder for this case, choose the " + ControlChars.NewLine + "'" + Me.optDefaultCaseFolder.Text + "'" + ControlChars.NewLine + "option instead.", Me.txtCustomCaseFolder, 1)
                            Me.tipWizard.Show("The folder you have selected is invalid or does not exist. You must " + ControlChars.NewLine + "select a folder for this case before you can continue." + ControlChars.NewLine + ControlChars.NewLine + "If you don't want to use a custom folder for this case, choose the " + ControlChars.NewLine + "'" + Me.optDefaultCaseFolder.Text + "'" + ControlChars.NewLine + "option instead.", Me.txtCustomCaseFolder, 8000)

                            e.Cancel = True
                            Return

                        End If

                    End If

                    '#
                    '##   PASSED VALIDATION CHECK
                    '#

                    'active/inactive
                    m_case.active = Me.optCaseActive.Checked

                    'save case as it stands right now

                    'the primary attorney
                    If Me.cmbCaseAttorney.SelectedItem IsNot Nothing Then m_case.aReference = CType(Me.cmbCaseAttorney.SelectedItem, Attorney).bboNum

                    'default/custom case folder
                    If Me.optDefaultCaseFolder.Checked Then m_case.custom1 = "0"
                    ' The default option stores "0" in custom1; a custom path is stored only if it
                    ' passes the same checks again, otherwise custom1 keeps its prior value.
                    If Me.optCustomCaseFolder.Checked Then
                        If Me.txtCustomCaseFolder.Text.Length > 0 AndAlso My.Computer.FileSystem.DirectoryExists(Me.txtCustomCaseFolder.Text) Then
                            m_case.custom1 = Me.txtCustomCaseFolder.Text
                        End If
                    End If

                    'created 'as of' date for new cases
                    If Me.Tag Is Nothing Then m_case.cCreationDate = CDate(Date.Today.ToShortDateString)

                    'save
                    Try
                        ' A save failure is reported and cancels the page change.
                        m_case.Save()
                    Catch ex As Exception
                        ' The case page saves m_case directly with Save, unlike the marriage page,
                        ' which goes through SaveCase.
                        XtraMessageBox.Show("There was a problem saving your case:" + ControlChars.NewLine + ControlChars.NewLine + ex.Message + ControlChars.NewLine + ControlChars.NewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try

                ' Saves both parties, then records in ocReference the custom5 value of the party
                ' opposite the client before saving the case again.
                Case "WizardPageParties"

                    'save the plaintiff
                    Me.SavePlaintiff()

                    'save the defendant
                    Me.SaveDefendant()

                    'client is ...
                    If Me.optCaseDefendant.Checked Then

                        ' Client is the defendant, so the other side is the plaintiff, and vice
                        ' versa; with Neither there is no opposing party and an empty string is
                        ' stored.
                        m_case.ocReference = m_plaintiff.custom5

                    ElseIf Me.optCasePlaintiff.Checked Then

                        m_case.ocReference = m_defendant.custom5

                    Else

                        m_case.ocReference = String.Empty

                    End If

                    'save
                    Try
                        m_case.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" + ControlChars.NewLine + ControlChars.NewLine + ex.Message + ControlChars.NewLine + ControlChars.NewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try

                ' The marriage page goes through SaveCase rather than m_case.Save, unlike the two
                ' pages above.
                Case "WizardPageMarriage"

                    'save the case whenever we reach the end of a page
                    Try
                        Me.SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" + ControlChars.NewLine + ControlChars.NewLine + ex.Message + ControlChars.NewLine + ControlChars.NewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try
            End Select

        Else

            ' Backward moves take no action and never cancel, so earlier pages can be revisited
            ' without validation.
            Select Case e.Direction

                Case Direction.Backward


            End Select

        End If

    End Sub

#Region " Special Address Routines "

    ''' <summary>
    ''' Edits the married-last address on m_case through dlgAddress. Fields are preloaded, the state
    ''' is selected only if the stored abbreviation equals one of the dialog's items, and values are
    ''' copied back only on OK.
    ''' </summary>
    Private Sub EditMarriageAddress()

        Using dlg As New dlgAddress

            dlg.txtAddress1.Text = m_case.marriedAddress1
            dlg.txtAddress2.Text = m_case.marriedAddress2
            dlg.txtCity.Text = m_case.marriedCity
            dlg.txtZip.Text = m_case.marriedZip
            dlg.txtCounty.Text = m_case.marriedCounty

            ' Without a matching item the state stays unselected, so pressing OK then stores an
            ' empty state.
            For Each stt As String In dlg.cmbState.Properties.Items
                If stt = m_case.marriedState Then
                    dlg.cmbState.SelectedItem = stt
                    Exit For
                End If
            Next

            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then

                m_case.marriedAddress1 = dlg.txtAddress1.Text
                m_case.marriedAddress2 = dlg.txtAddress2.Text
                m_case.marriedCity = dlg.txtCity.Text
                m_case.marriedZip = dlg.txtZip.Text
                m_case.marriedCounty = dlg.txtCounty.Text

                ' No selected state clears both the abbreviation and its full name, keeping the
                ' pair consistent.
                If dlg.cmbState.SelectedItem Is Nothing Then

                    m_case.marriedState = String.Empty
                    m_case.marriedStateFull = String.Empty

                Else

                    m_case.marriedState = CType(dlg.cmbState.SelectedItem, String)
                    ' The full name comes from the database lookup; when the lookup returns an
                    ' empty string the abbreviation is stored as the full name too, so an unlisted
                    ' code XY yields XY for both.
                    m_case.marriedStateFull = TL2Database.GetFullStateName(m_case.marriedState)
                    If m_case.marriedStateFull.Length = 0 Then m_case.marriedStateFull = m_case.marriedState

                End If

            End If

        End Using

        ' The summary is refreshed even when the dialog is cancelled; it then simply shows the
        ' unchanged values.
        Me.txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString

    End Sub

    ''' <summary>
    ''' Same pattern as EditMarriageAddress, applied to the plaintiff's home address and its summary
    ''' box.
    ''' </summary>
    Private Sub EditPlaintiffAddress()

        Using dlg As New dlgAddress

            dlg.txtAddress1.Text = m_plaintiff.address1
            dlg.txtAddress2.Text = m_plaintiff.address2
            dlg.txtCity.Text = m_plaintiff.city
            dlg.txtZip.Text = m_plaintiff.zip
            dlg.txtCounty.Text = m_plaintiff.county

            For Each stt As String In dlg.cmbState.Properties.Items
                If stt = m_plaintiff.state Then
                    dlg.cmbState.SelectedItem = stt
                    Exit For
                End If
            Next

            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then

                m_plaintiff.address1 = dlg.txtAddress1.Text
                m_plaintiff.address2 = dlg.txtAddress2.Text
                m_plaintiff.city = dlg.txtCity.Text
                m_plaintiff.zip = dlg.txtZip.Text
                m_plaintiff.county = dlg.txtCounty.Text

                If dlg.cmbState.SelectedItem Is Nothing Then

                    m_plaintiff.state = String.Empty
                    m_plaintiff.stateFull = String.Empty

                Else

                    m_plaintiff.state = CType(dlg.cmbState.SelectedItem, String)
                    m_plaintiff.stateFull = TL2Database.GetFullStateName(m_plaintiff.state)
                    If m_plaintiff.stateFull.Length = 0 Then m_plaintiff.stateFull = m_plaintiff.state

                End If

            End If

        End Using

        Me.txtPlaintiffAddress.Text = m_plaintiff.AddressString

    End Sub

    ''' <summary>
    ''' Same pattern as EditMarriageAddress, applied to the defendant's home address and its summary
    ''' box.
    ''' </summary>
    Private Sub EditDefendantAddress()

        Using dlg As New dlgAddress

            dlg.txtAddress1.Text = m_defendant.address1
            dlg.txtAddress2.Text = m_defendant.address2
            dlg.txtCity.Text = m_defendant.city
            dlg.txtZip.Text = m_defendant.zip
            dlg.txtCounty.Text = m_defendant.county

            For Each stt As String In dlg.cmbState.Properties.Items
                If stt = m_defendant.state Then
                    dlg.cmbState.SelectedItem = stt
                    Exit For
                End If
            Next

            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then

                m_defendant.address1 = dlg.txtAddress1.Text
                m_defendant.address2 = dlg.txtAddress2.Text
                m_defendant.city = dlg.txtCity.Text
                m_defendant.zip = dlg.txtZip.Text
                m_defendant.county = dlg.txtCounty.Text

                If dlg.cmbState.SelectedItem Is Nothing Then

                    m_defendant.state = String.Empty
                    m_defendant.stateFull = String.Empty

                Else

                    m_defendant.state = CType(dlg.cmbState.SelectedItem, String)
                    m_defendant.stateFull = TL2Database.GetFullStateName(m_defendant.state)
                    If m_defendant.stateFull.Length = 0 Then m_defendant.stateFull = m_defendant.state

                End If

            End If

        End Using

        Me.txtDefendantAddress.Text = m_defendant.AddressString

    End Sub

    ''' <summary>
    ''' Same pattern for the plaintiff's employer address, except that county is neither loaded nor
    ''' saved.
    ''' </summary>
    Private Sub EditPEmployerAddress()

        Using dlg As New dlgAddress

            dlg.txtAddress1.Text = m_plaintiff.employerAddress1
            dlg.txtAddress2.Text = m_plaintiff.employerAddress2
            dlg.txtCity.Text = m_plaintiff.employerCity
            dlg.txtZip.Text = m_plaintiff.employerZip

            For Each stt As String In dlg.cmbState.Properties.Items
                If stt = m_plaintiff.employerState Then
                    dlg.cmbState.SelectedItem = stt
                    Exit For
                End If
            Next

            ' The county row is hidden because employer addresses keep no county value.
            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then

                m_plaintiff.employerAddress1 = dlg.txtAddress1.Text
                m_plaintiff.employerAddress2 = dlg.txtAddress2.Text
                m_plaintiff.employerCity = dlg.txtCity.Text
                m_plaintiff.employerZip = dlg.txtZip.Text

                If dlg.cmbState.SelectedItem Is Nothing Then

                    m_plaintiff.employerState = String.Empty
                    m_plaintiff.employerStateFull = String.Empty

                Else

                    m_plaintiff.employerState = CType(dlg.cmbState.SelectedItem, String)
                    m_plaintiff.employerStateFull = TL2Database.GetFullStateName(m_plaintiff.employerState)
                    If m_plaintiff.employerStateFull.Length = 0 Then m_plaintiff.employerStateFull = m_plaintiff.employerState

                End If

            End If

        End Using

        Me.txtPEmployerAddress.Text = m_plaintiff.EmployerAddressString

    End Sub

    ''' <summary>
    ''' Mirror of EditPEmployerAddress for the defendant's employer, also without a county.
    ''' </summary>
    Private Sub EditDEmployerAddress()

        Using dlg As New dlgAddress

            dlg.txtAddress1.Text = m_defendant.employerAddress1
            dlg.txtAddress2.Text = m_defendant.employerAddress2
            dlg.txtCity.Text = m_defendant.employerCity
            dlg.txtZip.Text = m_defendant.employerZip

            For Each stt As String In dlg.cmbState.Properties.Items
                If stt = m_defendant.employerState Then
                    dlg.cmbState.SelectedItem = stt
                    Exit For
                End If
            Next

            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never

            If dlg.ShowDialog = Windows.Forms.DialogResult.OK Then

                m_defendant.employerAddress1 = dlg.txtAddress1.Text
                m_defendant.employerAddress2 = dlg.txtAddress2.Text
                m_defendant.employerCity = dlg.txtCity.Text
                m_defendant.employerZip = dlg.txtZip.Text

                If dlg.cmbState.SelectedItem Is Nothing Then

                    m_defendant.employerState = String.Empty
                    m_defendant.employerStateFull = String.Empty

                Else

                    m_defendant.employerState = CType(dlg.cmbState.SelectedItem, String)
                    m_defendant.employerStateFull = TL2Database.GetFullStateName(m_defendant.employerState)
                    If m_defendant.employerStateFull.Length = 0 Then m_defendant.employerStateFull = m_defendant.employerState

                End If

            End If

        End Using

        Me.txtDEmployerAddress.Text = m_defendant.EmployerAddressString

    End Sub

#End Region

End Class
