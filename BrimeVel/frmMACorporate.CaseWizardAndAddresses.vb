' Drives the corporate case wizard form. It binds the case and corporation objects to text boxes,
' lists attorneys and parties, and validates and saves at page changes, finish and cancel. On
' Shown, the bindings are set up before ShowCase, ShowCorporation and RefreshPartiesList fill the
' controls. The case page is where m_case is first saved, which gives it the index that the party
' lookup and the default folder path use; finish and cancel save the case again through SaveCase.
' The four address editors share one pattern: copy fields into dlgAddress, copy them back only on
' OK, then redraw the summary box from the edited object.
Option Strict On
Imports DevExpress.XtraEditors
Imports DevExpress.XtraWizard
Imports DevExpress.Utils
Imports System.Linq
Imports VB = Microsoft.VisualBasic
Imports System.ComponentModel
Imports BranoBexDB.Corporate.MA
Imports BranoBexDB.TL2Database
Imports BranoBexDB
Imports Vista_Api
Imports DevExpress.Data.Filtering

Partial Public Class frmMACorporate
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Corporation Routines"

    ''' <summary>
    ''' Every binding has formatting disabled and uses OnPropertyChanged, so each m_corporation
    ''' property is written as the user types rather than when the box is validated; the stock count
    ''' boxes are bound through Text like the other fields.
    ''' </summary>
    Private Sub BindCorporationFields()

        txtCorpName.DataBindings.Add(New Binding("Text", m_corporation, "corporateName", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCorpJurisdiction.DataBindings.Add(New Binding("Text", m_corporation, "jurisdiction", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCorpFederalID.DataBindings.Add(New Binding("Text", m_corporation, "federalID", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCommonAuthorized.DataBindings.Add(New Binding("Text", m_corporation, "commonStockAuthorized", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCommonIssued.DataBindings.Add(New Binding("Text", m_corporation, "commonStockIssued", False, DataSourceUpdateMode.OnPropertyChanged))
        txtPreferredAuthorized.DataBindings.Add(New Binding("Text", m_corporation, "preferredStockAuthorized", False, DataSourceUpdateMode.OnPropertyChanged))
        txtPreferredIssued.DataBindings.Add(New Binding("Text", m_corporation, "preferredStockIssued", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCorpDescription.DataBindings.Add(New Binding("Text", m_corporation, "description", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCorpContactName.DataBindings.Add(New Binding("Text", m_corporation, "contactName", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCorpContactPhone.DataBindings.Add(New Binding("Text", m_corporation, "contactPhone", False, DataSourceUpdateMode.OnPropertyChanged))
        txtCorpContactEmail.DataBindings.Add(New Binding("Text", m_corporation, "contactEmail", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub
#End Region
#Region "Case Routines"
    ''' <summary>
    '''     Saves the case data
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SaveCase()

        ' The attorney reference is overwritten only when the selection is an Attorney; with no
        ' selection, m_case.aReference keeps whatever value it already held.
        If cmbCaseAttorney.SelectedItem IsNot Nothing And TypeOf cmbCaseAttorney.SelectedItem Is Attorney Then
            m_case.aReference = CType(cmbCaseAttorney.SelectedItem, Attorney).bboNum
        End If

        m_case.active = optCaseActive.Checked


        ' custom1 holds the folder path only when the custom option is on and the folder exists at
        ' save time. Every other combination stores an empty string, so a folder removed after it
        ' was picked is dropped here.
        If optCustomCaseFolder.Checked Then
            ' if we are using a custom folder, see if one has been selected
            If txtCustomCaseFolder.Text.Length > 0 And My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                ' set the custom folder value to the selected folder
                m_case.custom1 = txtCustomCaseFolder.Text
            Else
                ' no folder is selected, so set the custom folder value to nothing
                m_case.custom1 = String.Empty
            End If
        Else
            ' default case folder option chosen, so set the custom folder value to nothing
            m_case.custom1 = String.Empty
        End If

        ' Exceptions from Save are not caught here; the cancel and finish handlers that call
        ' SaveCase catch them, show the message and set e.Cancel so the wizard stays open.
        m_case.Save()

    End Sub

    ''' <summary>
    '''     Selects the Attorney in the combo box list based on the Attorney's referene string in the current Case record
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ShowCase()
        ' select the current attorney in the drop down list
        For Each tempAttorney As Attorney In cmbCaseAttorney.Properties.Items
            ' Matches on bboNum, the same value SaveCase and the case page write into aReference;
            ' if no attorney matches, the combo keeps its current selection.
            If tempAttorney.bboNum = m_case.aReference Then
                cmbCaseAttorney.SelectedItem = tempAttorney
                Exit For
            End If
        Next

        ' show the active status
        optCaseActive.Checked = m_case.active
        ' Both radio buttons are set from the one flag, so exactly one shows as checked.
        optCaseInactive.Checked = Not m_case.active

        ' check if we're using a custom folder for this case. If so, select the radio button and show the folder
        If m_case.custom1.Length > 0 And My.Computer.FileSystem.DirectoryExists(m_case.custom1) Then
            ' The custom folder is restored only if the stored path is non-empty and still exists
            ' on disk; otherwise the folder radio buttons and text box are left as they were.
            optCustomCaseFolder.Checked = True
            txtCustomCaseFolder.Text = m_case.custom1
        End If

    End Sub
    ''' <summary>
    '''     Binds the Case object's data to the case fields
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub BindCaseFields()
        ' Same binding mode as the corporation fields, so caseName changes on each keystroke, and
        ' the case page's non-empty name check reads the same text.
        txtCaseName.DataBindings.Add(New Binding("Text", m_case, "caseName", False, DataSourceUpdateMode.OnPropertyChanged))

    End Sub
#End Region
#Region "Party Tab Routines"
    ''' <summary>
    ''' Rebuilds the party list for the current case from the database, so m_case.index must already
    ''' hold the saved case's index. Each row shows fullName with coType as its only sub-item and
    ''' keeps the Party object in Tag, which DeleteParty reads back.
    ''' </summary>
    Private Sub RefreshPartiesList()

        Dim tempParty As BranoBexDB.Corporate.MA.Party
        Dim tempItem As ListViewItem
        Dim tempAL As New ArrayList
        Dim tempLI As New List(Of ListViewItem)
        Dim tempColumn As ColumnHeader

        ' Old rows are cleared first, so a refresh never shows duplicates of parties that are
        ' still in the database.
        lstParties.Items.Clear()
        Me.Cursor = Cursors.WaitCursor
        lstParties.BeginUpdate()

        tempAL = BranoBexDB.Corporate.MA.Party.GetParties(m_case.index)

        For Each tempParty In tempAL
            tempItem = New ListViewItem()
            tempItem.Tag = tempParty
            tempItem.Text = tempParty.fullName
            tempItem.SubItems.Add(New ListViewItem.ListViewSubItem(tempItem, tempParty.coType))
            tempLI.Add(tempItem)
        Next

        ' Rows are collected in a list and added with one AddRange call instead of one Add per
        ' party.
        lstParties.Items.AddRange(tempLI.ToArray())

        ' With no rows, sizing to content would shrink the columns to nothing, so the header width
        ' is used instead; otherwise each column fits its widest cell.
        For Each tempColumn In lstParties.Columns
            If lstParties.Items.Count = 0 Then
                tempColumn.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
            Else
                tempColumn.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
            End If
        Next

        ' Sorting again after the rows are replaced keeps the new rows in the list's current
        ' order.
        lstParties.Sort()

        lstParties.EndUpdate()
        Me.Cursor = Cursors.Default

    End Sub
#End Region
#Region "Setup Attorney List"
    ''' <summary>
    ''' Fills the attorney combo from the database. When exactly one attorney exists, it is selected
    ''' automatically, which also meets the case page's attorney check without any user action.
    ''' </summary>
    Private Sub LoadMyAttorneys()
        Dim tempAL As ArrayList

        tempAL = BranoBexDB.Attorney.GetAttorneys()

        cmbCaseAttorney.Properties.Items.Clear()
        cmbCaseAttorney.Properties.Items.AddRange(tempAL)

        If cmbCaseAttorney.Properties.Items.Count = 1 Then
            cmbCaseAttorney.SelectedIndex = 0
        End If

    End Sub
#End Region
#Region "Event Handlers"
    ''' <summary>
    ''' Order matters: the bindings are added first, ShowCase then sets the attorney, status and
    ''' folder controls that are not bound, and RefreshPartiesList queries parties by m_case.index.
    ''' </summary>
    Private Sub frmMACorporate_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        BindCaseFields()

        BindCorporationFields()

        BindPartyFields()

        ShowCase()

        ShowCorporation()

        RefreshPartiesList()

    End Sub

    ''' <summary>
    ''' A Nothing Tag is treated as a new case whose data the case page may already have stored, so
    ''' cancelling offers save, discard or stay; any other Tag gets a plain yes/no confirmation.
    ''' </summary>
    Private Sub CaseWizard_CancelClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.CancelClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, MyBase.Name)

        If MyBase.Tag Is Nothing Then
            ' handle a new case; get confirmation before closing
            Dim result As DialogResult

            Using confirmForm As New dlgConfirmExit

                result = confirmForm.ShowDialog()

            End Using

            ' dlgConfirmExit has three outcomes: No discards the new case, Yes saves it, and any
            ' other result sets e.Cancel and keeps the wizard open.
            If result = Windows.Forms.DialogResult.No Then
                ' user chooses not to save the new case; delete the temporary data from the database
                Try
                    ' Removes what the case page's Save stored. If this throws, the error is
                    ' logged and shown, but m_cancelClicked is still set below, so the wizard does
                    ' not stay open.
                    m_case.Delete()

                Catch ex As Exception
                    My.Application.Log.WriteException(ex)
                    XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" + ControlChars.NewLine + ControlChars.NewLine + ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' close the property window
                m_cancelClicked = True
            ElseIf result = Windows.Forms.DialogResult.Yes Then
                ' user chooses to save the case
                Try
                    ' A failed save is reported and keeps the wizard open.
                    SaveCase()
                Catch ex As Exception
                    XtraMessageBox.Show("There was a problem saving your case:" + ControlChars.NewLine + ControlChars.NewLine + ex.Message + ControlChars.NewLine + ControlChars.NewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                    Exit Sub
                End Try

                ' The default folder path ends with the case index, so it is created only once a
                ' save has given the case a nonzero index.
                If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                    ' if we are using the default folder for the case, and the case index is valid, create the directory
                    CreateDefaultCaseFolder()
                End If
                m_cancelClicked = True

            Else
                ' else cancel
                e.Cancel = True
            End If

        Else
            ' existing case; ask for closing confirmation
            Dim result As DialogResult

            ' For an existing case, Yes closes without calling SaveCase, and any other answer
            ' cancels the close.
            result = XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            If result = Windows.Forms.DialogResult.Yes Then
                ' quit without saving
                m_cancelClicked = True
            Else
                ' else, cancel closing operation
                e.Cancel = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Finishing first settles unsaved party edits: Cancel stops the finish, Yes calls SaveParty,
    ''' and No leaves them unsaved and goes on. The case is then saved whichever was chosen.
    ''' </summary>
    Private Sub CaseWizard_FinishClick(sender As Object, e As CancelEventArgs) Handles CaseWizard.FinishClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, MyBase.Name)

        Dim result As DialogResult

        If m_currentParty.hasChanged Then
            ' if changes pending saving in the current party, give the option to save before exiting
            result = XtraMessageBox.Show("Save changes to the current party before exiting?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

            If result = Windows.Forms.DialogResult.Cancel Then
                e.Cancel = True
                Exit Sub

            ElseIf result = Windows.Forms.DialogResult.Yes Then
                ' if user chooses Yes, save the change
                SaveParty()
            End If
        End If

        ' A save error is shown and cancels the finish, so the wizard stays open.
        Try
            ' always save the case changes when finishing
            SaveCase()
        Catch ex As Exception
            XtraMessageBox.Show("There was a problem saving your case:" + ControlChars.NewLine + ControlChars.NewLine + ex.Message + ControlChars.NewLine + ControlChars.NewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
            Exit Sub
        End Try

        ' Same rule as on the cancel path: only the default option with a nonzero index creates
        ' the folder.
        If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
            CreateDefaultCaseFolder()
        End If

        ' This is set on every finish that was not cancelled at the party prompt or by a failed
        ' case save.
        m_cancelClicked = True

    End Sub

    ''' <summary>
    ''' Builds CasesPath, then state, then aop, then the index as the last folder; for a case with
    ''' index 42 the path ends in "42". A creation failure is only reported, so the calling handler
    ''' still goes on to set m_cancelClicked.
    ''' </summary>
    Private Sub CreateDefaultCaseFolder()

        Dim tempString As String

        tempString = My.Settings.CasesPath
        tempString = IO.Path.Combine(tempString, m_case.state)
        tempString = IO.Path.Combine(tempString, m_case.aop)
        tempString = IO.Path.Combine(tempString, CStr(m_case.index))
        If Not My.Computer.FileSystem.DirectoryExists(tempString) Then

            Try
                ' My.Computer.FileSystem.CreateDirectory also creates any missing parent folders,
                ' so the state and aop levels need no separate step.
                My.Computer.FileSystem.CreateDirectory(tempString)
            Catch ex As Exception
                XtraMessageBox.Show("There was a problem creating the default folder for your case: " + ControlChars.NewLine + ControlChars.NewLine + ex.Message, "Error Creating Default Folder", MessageBoxButtons.OK, MessageBoxIcon.Error)

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Checks run only when moving forward and are keyed on the page being left (PrevPage), so
    ''' going back never blocks the user or saves anything.
    ''' </summary>
    Private Sub CaseWizard_SelectedPageChanging(sender As Object, e As WizardPageChangingEventArgs) Handles CaseWizard.SelectedPageChanging
        ' Perform checks when advancing the wizard
        Dim pageName As String

        If e.Direction = Direction.Forward Then

            pageName = e.PrevPage.Name

            ' The case strings must match the designer Name of each page; a page with no matching
            ' Case is passed through with no check or save.
            Select Case pageName
                ' Checks run in order (name, attorney, folder); the first failure shows a tooltip
                ' on the offending control, cancels the page change and returns before anything is
                ' saved.
                Case "WizardPageCase"
                    ' we're on the Case page

                    If txtCaseName.Text.Length = 0 Then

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
                        ' using a custom case folder for this case
                        If txtCustomCaseFolder.Text.Length = 0 Then

                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Folder Required"
                            ' The message quotes optDefaultCaseFolder.Text, so it stays in step
                            ' with that radio button's caption.
                            tipWizard.Show("You must select a folder for this case before you can continue." + ControlChars.NewLine + ControlChars.NewLine + "If you don't want to use a custom folder for this case, choose the " + ControlChars.NewLine + "'" + optDefaultCaseFolder.Text + "'" + ControlChars.NewLine + "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("You must select a folder for this case before you can continue." + ControlChars.NewLine + ControlChars.NewLine + "If you don't want to use a custom folder for this case, choose the " + ControlChars.NewLine + "'" + optDefaultCaseFolder.Text + "'" + ControlChars.NewLine + "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True

                            Exit Sub

                        ElseIf Not My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then

                            ' Reached when a path has been typed or picked but no longer exists,
                            ' for example a folder removed after it was chosen.
                            tipWizard.ToolTipIcon = ToolTipIcon.Info
                            tipWizard.ToolTipTitle = "Invalid Folder"
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " + ControlChars.NewLine + "select a folder for this case before you can continue." + ControlChars.NewLine + ControlChars.NewLine + "If you don't want to use a custom folder for this case, choose the " + ControlChars.NewLine + "'" + optDefaultCaseFolder.Text + "'" + ControlChars.NewLine + "option instead.", txtCustomCaseFolder, 1)
                            tipWizard.Show("The folder you have selected is invalid or does not exist. You must " + ControlChars.NewLine + "select a folder for this case before you can continue." + ControlChars.NewLine + ControlChars.NewLine + "If you don't want to use a custom folder for this case, choose the " + ControlChars.NewLine + "'" + optDefaultCaseFolder.Text + "'" + ControlChars.NewLine + "option instead.", txtCustomCaseFolder, 8000)
                            e.Cancel = True

                            Exit Sub
                        End If
                    End If

                    ' save the case properties
                    m_case.active = optCaseActive.Checked

                    If cmbCaseAttorney.SelectedItem IsNot Nothing Then
                        ' Copies the attorney's bboNum into aReference, the value ShowCase later
                        ' matches to reselect this attorney.
                        m_case.aReference = CType(cmbCaseAttorney.SelectedItem, Attorney).bboNum
                    End If

                    If optDefaultCaseFolder.Checked Then
                        ' With the default folder option, custom1 is stored as "0" at this step;
                        ' SaveCase writes an empty string for the same option.
                        m_case.custom1 = "0"
                    End If

                    ' When using custom case folder, first check if a folder is selected in the textbox, the folder exists, and that the custom folder option is checked. If so, save the custom folder into the custom1 field
                    If optCustomCaseFolder.Checked AndAlso txtCustomCaseFolder.Text.Length > 0 AndAlso My.Computer.FileSystem.DirectoryExists(txtCustomCaseFolder.Text) Then
                        m_case.custom1 = txtCustomCaseFolder.Text
                    End If

                    ' Only a new case gets a creation date; the short date string converted back
                    ' with CDate gives today's date at midnight.
                    If MyBase.Tag Is Nothing Then m_case.cCreationDate = CDate(Date.Today.ToShortDateString)

                    Try
                        ' This is where a new case is first stored and given the index that
                        ' parties and the default folder rely on. A failed save is shown, and the
                        ' page does not advance.
                        m_case.Save()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" + ControlChars.NewLine + ControlChars.NewLine + ex.Message + ControlChars.NewLine + ControlChars.NewLine + "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        e.Cancel = True
                    End Try

                ' A failed corporation save is shown, but e.Cancel is not set, so the wizard still
                ' moves to the next page.
                Case "WizardPageCorporation"
                    ' we're on the corporation page
                    Try
                        SaveCorporation()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving the property information:" + ControlChars.NewLine + ControlChars.NewLine + ex.Message, "Error Saving Property", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    End Try
            End Select

        End If

    End Sub

#Region "Miscellaneous Editing Routines"

#Region "Row Person Address Editing Routines"
    ''' <summary>
    ''' Edits the corporation's contact address in dlgAddress. Fields are copied in, the matching
    ''' state is preselected and the unit-number row is hidden; values come back into m_corporation
    ''' only when the dialog returns OK.
    ''' </summary>
    Private Sub EditCorporateContactAddress()

        Using addressForm As New dlgAddress

            addressForm.txtAddress1.Text = m_corporation.contactAddress1
            addressForm.txtAddress2.Text = m_corporation.contactAddress2
            addressForm.txtCity.Text = m_corporation.contactCity
            addressForm.txtCounty.Text = m_corporation.contactCounty
            addressForm.txtZip.Text = m_corporation.contactZip

            ' Preselects the state whose list text equals the stored code exactly; if none
            ' matches, this loop selects nothing.
            For Each tempString As String In addressForm.cmbState.Properties.Items
                If tempString = m_corporation.contactState Then
                    addressForm.cmbState.SelectedItem = tempString
                    Exit For
                End If
            Next

            addressForm.UnitNumControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never


            ' On any result but OK, m_corporation is left unchanged.
            If addressForm.ShowDialog = Windows.Forms.DialogResult.OK Then

                m_corporation.contactAddress1 = addressForm.txtAddress1.Text
                m_corporation.contactAddress2 = addressForm.txtAddress2.Text
                m_corporation.contactCity = addressForm.txtCity.Text
                m_corporation.contactCounty = addressForm.txtCounty.Text
                m_corporation.contactZip = addressForm.txtZip.Text

                ' With no state chosen, both the code and the full name are cleared together, so
                ' they never disagree.
                If addressForm.cmbState.SelectedItem Is Nothing Then
                    m_corporation.contactState = String.Empty
                    m_corporation.contactStateFull = String.Empty
                Else
                    m_corporation.contactState = CStr(addressForm.cmbState.SelectedItem)
                    ' If GetFullStateName returns an empty string for a code, the code itself is
                    ' stored as the full name too, so a chosen state never leaves the full name
                    ' blank.
                    m_corporation.contactStateFull = GetFullStateName(m_corporation.contactState)
                    If m_corporation.contactStateFull.Length = 0 Then
                        m_corporation.contactStateFull = m_corporation.contactState
                    End If

                End If

            End If
        End Using

        ' Runs after the dialog closes, whatever button was pressed, so the summary box is always
        ' redrawn from m_corporation.
        txtCorpContactAddress.Text = CType(m_corporation.ContactAddressString(), String)

    End Sub

    ''' <summary>
    ''' Same flow as the contact address editor, but for the corporation's own address fields; the
    ''' result is redrawn into txtCorpAddress.
    ''' </summary>
    Private Sub EditCorporationAddress()

        Using addressForm As New dlgAddress

            addressForm.txtAddress1.Text = m_corporation.address1
            addressForm.txtAddress2.Text = m_corporation.address2
            addressForm.txtCity.Text = m_corporation.city
            addressForm.txtCounty.Text = m_corporation.county
            addressForm.txtZip.Text = m_corporation.zip

            For Each tempString As String In addressForm.cmbState.Properties.Items
                If tempString = m_corporation.state Then
                    addressForm.cmbState.SelectedItem = tempString
                    Exit For
                End If
            Next

            addressForm.UnitNumControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never


            If addressForm.ShowDialog = Windows.Forms.DialogResult.OK Then

                m_corporation.address1 = addressForm.txtAddress1.Text
                m_corporation.address2 = addressForm.txtAddress2.Text
                m_corporation.city = addressForm.txtCity.Text
                m_corporation.county = addressForm.txtCounty.Text
                m_corporation.zip = addressForm.txtZip.Text

                If addressForm.cmbState.SelectedItem Is Nothing Then
                    m_corporation.state = String.Empty
                    m_corporation.stateFull = String.Empty
                Else
                    m_corporation.state = CStr(addressForm.cmbState.SelectedItem)
                    m_corporation.stateFull = GetFullStateName(m_corporation.state)
                    If m_corporation.stateFull.Length = 0 Then
                        m_corporation.stateFull = m_corporation.state
                    End If

                End If

            End If
        End Using

        txtCorpAddress.Text = CType(m_corporation.AddressString(), String)

    End Sub

    ''' <summary>
    ''' Same flow applied to m_currentParty's main address, so a party must be loaded before this
    ''' runs; the result is redrawn into txtAddress.
    ''' </summary>
    Private Sub EditAddress()

        Using addressForm As New dlgAddress

            addressForm.txtAddress1.Text = m_currentParty.address1
            addressForm.txtAddress2.Text = m_currentParty.address2
            addressForm.txtCity.Text = m_currentParty.city
            addressForm.txtCounty.Text = m_currentParty.county
            addressForm.txtZip.Text = m_currentParty.zip

            For Each tempString As String In addressForm.cmbState.Properties.Items
                If tempString = m_currentParty.state Then
                    addressForm.cmbState.SelectedItem = tempString
                    Exit For
                End If
            Next

            addressForm.UnitNumControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never


            If addressForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_currentParty.address1 = addressForm.txtAddress1.Text
                m_currentParty.address2 = addressForm.txtAddress2.Text
                m_currentParty.city = addressForm.txtCity.Text
                m_currentParty.county = addressForm.txtCounty.Text
                m_currentParty.zip = addressForm.txtZip.Text
                If addressForm.cmbState.SelectedItem Is Nothing Then
                    m_currentParty.state = String.Empty
                    m_currentParty.stateFull = String.Empty
                Else
                    m_currentParty.state = CStr(addressForm.cmbState.SelectedItem)
                    m_currentParty.stateFull = GetFullStateName(m_currentParty.state)
                    If m_currentParty.stateFull.Length = 0 Then
                        m_currentParty.stateFull = m_currentParty.state
                    End If

                End If


            End If
        End Using

        txtAddress.Text = CStr(m_currentParty.AddressString())

    End Sub

    ''' <summary>
    ''' Same flow for m_currentParty's PO fields, kept apart from the main address and redrawn into
    ''' txtPOAddress.
    ''' </summary>
    Private Sub EditPOAddress()

        Using addressForm As New dlgAddress

            addressForm.txtAddress1.Text = m_currentParty.POaddress1
            addressForm.txtAddress2.Text = m_currentParty.POaddress2
            addressForm.txtCity.Text = m_currentParty.POcity
            addressForm.txtCounty.Text = m_currentParty.POcounty
            addressForm.txtZip.Text = m_currentParty.POzip

            For Each tempString As String In addressForm.cmbState.Properties.Items
                If tempString = m_currentParty.POstate Then
                    addressForm.cmbState.SelectedItem = tempString
                    Exit For
                End If
            Next

            addressForm.UnitNumControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never


            If addressForm.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_currentParty.POaddress1 = addressForm.txtAddress1.Text
                m_currentParty.POaddress2 = addressForm.txtAddress2.Text
                m_currentParty.POcity = addressForm.txtCity.Text
                m_currentParty.POcounty = addressForm.txtCounty.Text
                m_currentParty.POzip = addressForm.txtZip.Text

                If addressForm.cmbState.SelectedItem Is Nothing Then
                    m_currentParty.POstate = String.Empty
                    m_currentParty.POstateFull = String.Empty
                Else
                    m_currentParty.POstate = CStr(addressForm.cmbState.SelectedItem)
                    m_currentParty.POstateFull = GetFullStateName(m_currentParty.POstate)
                    If m_currentParty.POstateFull.Length = 0 Then
                        m_currentParty.POstateFull = m_currentParty.POstate
                    End If

                End If

            End If
        End Using

        txtPOAddress.Text = CStr(m_currentParty.POAddressString)

    End Sub

    ''' <summary>
    ''' The button and the double-click handler below both open the same editor.
    ''' </summary>
    Private Sub txtAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtAddress.ButtonClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, MyBase.Name)

        EditAddress()

    End Sub

    Private Sub txtAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtAddress.DoubleClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, MyBase.Name)

        EditAddress()

    End Sub
#End Region
#Region "Party Listview Column Sorting"
    Private Sub lstParties_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles lstParties.ColumnClick
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, MyBase.Name)

        ' Clicking the current sort column flips the order. A new column sorts ascending.
        If myListViewSorter.SortColumn = e.Column Then
            If myListViewSorter.Order = SortOrder.Ascending Then
                myListViewSorter.Order = SortOrder.Descending
            Else
                myListViewSorter.Order = SortOrder.Ascending
            End If
        Else
            myListViewSorter.SortColumn = e.Column
            myListViewSorter.Order = SortOrder.Ascending
        End If

        ' Sorting again right away shows the new column or direction without waiting for a list
        ' refresh.
        lstParties.Sort()

    End Sub
#End Region
#End Region


#Region "Save Button Click"
    Private Sub btnSaveParty_Click(sender As Object, e As EventArgs) Handles btnSaveParty.Click
        Utilities.LogUXEvent(Reflection.MethodBase.GetCurrentMethod.Name, MyBase.Name)

        ' Calls the same SaveParty the finish handler uses when the user answers Yes to saving
        ' party changes.
        SaveParty()

    End Sub

#End Region


#Region "Delete Party"
    ''' <summary>
    ''' Deletes every selected row whose Tag holds a Party after one confirmation; rows tagged with
    ''' anything else are skipped. The first failed delete stops the loop, leaving earlier deletions
    ''' in place.
    ''' </summary>
    Private Sub DeleteParty()
        If lstParties.SelectedItems.Count = 0 Then Exit Sub

        Using confirmForm As New dlgConfirmDelete

            If lstParties.SelectedItems.Count > 1 Then
                ' Tells the dialog that several rows are selected; a single selection leaves it in
                ' its default state.
                confirmForm.multiItems(True)
            End If

            If confirmForm.ShowDialog() = Windows.Forms.DialogResult.Yes Then

                For Each tempItem As ListViewItem In lstParties.SelectedItems
                    If TypeOf (tempItem.Tag) Is BranoBexDB.Corporate.MA.Party Then

                        Try
                            CType(tempItem.Tag, BranoBexDB.Corporate.MA.Party).Delete()
                        Catch ex As Exception
                            XtraMessageBox.Show("There was an error deleting a party: " + ControlChars.NewLine + ControlChars.NewLine + ex.Message, "Error Deleting Party", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            ' Rebuilding before leaving makes the list drop the rows already
                            ' deleted before the failure.
                            RefreshPartiesList()
                            Exit Sub
                        End Try

                    End If

                Next

                ' The list is rebuilt from the database rather than by removing rows one by one,
                ' so it matches what the deletes actually left.
                RefreshPartiesList()

            End If
        End Using
    End Sub

#End Region

#End Region


End Class
