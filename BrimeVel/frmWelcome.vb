' A welcome wizard form that records the firm's contact details and a list of attorneys, then
' stores the update preferences. Load fills the state list, the attorney list and the update
' options, then binds the firm text boxes to a FirmInfo record loaded from the database, so each
' edit is written into myFirm as the user types. Adding, editing and removing an attorney each go
' to the database at once. Firm details and update settings are saved only when Finish is clicked.
' When working offline, Shown runs after Load and disables the attorney and firm controls.
Imports BranoBexDB

Public Class frmWelcome

#Region "Properties"
    ''' <summary>
    ''' Load replaces this instance with FirmInfo.GetFirm(). The bindings point at that loaded
    ''' object, so SaveFirmInfo saves whatever the controls last wrote into it.
    ''' </summary>
    Private myFirm As New FirmInfo()

#End Region

#Region "Subroutines"
    ''' <summary>
    ''' Rebuilds the list from the database rather than patching it. Each item's Tag carries its
    ''' Attorney object, which RemoveAttorney and EditAttorney read back.
    ''' </summary>
    Private Sub AttorneyListRefresh()
        lstAttorneys.Items.Clear()
        Dim myAttorneys As ArrayList = Attorney.GetAttorneys()
        Dim items As New List(Of ListViewItem)
        ' The items are gathered first and added in one AddRange between BeginUpdate and
        ' EndUpdate, so the list repaints once instead of once per attorney.
        lstAttorneys.BeginUpdate()
        For Each myAttorney As Attorney In myAttorneys
            Dim thisItem As New ListViewItem
            thisItem.Tag = myAttorney
            ' With no email the label falls back to the BBO number: an attorney with BBO "12345"
            ' and an empty email shows as "<name> (12345)".
            If (myAttorney.email.Length = 0) Then
                thisItem.Text = myAttorney.fullName & " (" & myAttorney.bboNum & ")"
            Else
                thisItem.Text = myAttorney.fullName & " (" & myAttorney.email & ")"
            End If
            items.Add(thisItem)
        Next
        lstAttorneys.Items.AddRange(items.ToArray())
        lstAttorneys.EndUpdate()
    End Sub

    ''' <summary>
    ''' The button is only enabled when the name and BBO are non-empty; the email may be blank.
    ''' After saving, the whole list is reloaded, so the new entry appears in the order the database
    ''' returns.
    ''' </summary>
    Private Sub AddAttorney()
        Dim myAttorney As New Attorney
        myAttorney.fullName = txtAttorneyName.Text
        myAttorney.bboNum = txtAttorneyBBO.Text
        myAttorney.email = txtAttorneyEmail.Text
        myAttorney.Save()
        AttorneyListRefresh()

        txtAttorneyName.Text = String.Empty
        txtAttorneyBBO.Text = String.Empty
        txtAttorneyEmail.Text = String.Empty
        btnAddAttorney.Enabled = False
    End Sub

    ''' <summary>
    ''' Only the first selected item is acted on. It is deleted from the database only when the
    ''' confirmation dialog returns Yes, and then just that item is removed without reloading.
    ''' </summary>
    Private Sub RemoveAttorney()
        If (lstAttorneys.SelectedItems.Count = 0) Then Exit Sub
        Dim thisAttorney As Attorney = CType(lstAttorneys.SelectedItems(0).Tag, Attorney)
        Using confirm As New dlgConfirmDelete()
            If confirm.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                thisAttorney.Delete()
                lstAttorneys.Items.Remove(lstAttorneys.SelectedItems(0))
            End If
        End Using
    End Sub

    ''' <summary>
    ''' The selected Attorney is handed to the dialog through its Tag. The list is reloaded only on
    ''' OK, so item labels pick up any changed name, email or BBO.
    ''' </summary>
    Private Sub EditAttorney()
        If (lstAttorneys.SelectedItems.Count = 0) Then Exit Sub
        Using attorneyDialog As New dlgAttorney()
            attorneyDialog.Tag = lstAttorneys.SelectedItems(0).Tag
            If attorneyDialog.ShowDialog() = DialogResult.OK Then
                AttorneyListRefresh()
            End If
        End Using
    End Sub

    Private Sub SaveFirmInfo()
        ' The full state name is derived from the bound abbreviation before saving, so both fields
        ' are stored together.
        myFirm.stateFull = TL2Database.GetFullStateName(myFirm.state)
        myFirm.Save()

        Me.Cursor = Cursors.WaitCursor
        ' The wait dialog is shown non-modally, and the update call runs synchronously on the UI
        ' thread while the wait cursor is shown.
        Using waitingDialog As New dlgWaitFirmInfoUpdate
            waitingDialog.Show()
            Utilities.ForceFirmInfoUpdate(myFirm)
            waitingDialog.Close()
        End Using
        Me.Cursor = Cursors.Default
    End Sub

#End Region

#Region "Event Handlers"

    Private Sub frmWelcome_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        myHelpProvider.HelpNamespace = IO.Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")

        ' The combo is filled with abbreviations before the state binding is added, so the bound
        ' value can match one of the entries.
        cmbFirmState.Items.AddRange(TL2Database.GetStateAbbreviations().ToArray())

        AttorneyListRefresh()

        ' The reminder checkbox is shown only when automatic updates are off, because the reminder
        ' applies only to manual updating.
        If My.Settings.autoUpdates Then
            radioAutomatic.Checked = True
            radioNotAutomatic.Checked = False
            chkUpdateReminder.Visible = False
        Else
            radioAutomatic.Checked = False
            radioNotAutomatic.Checked = True
            chkUpdateReminder.Visible = True
        End If
        chkUpdateReminder.Checked = My.Settings.updateReminder

        myFirm = FirmInfo.GetFirm()
        ' OnPropertyChanged pushes every keystroke straight into myFirm instead of waiting for the
        ' control to lose focus.
        txtFirmName.DataBindings.Add(New Binding("Text", myFirm, "name", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFirmAddress1.DataBindings.Add(New Binding("Text", myFirm, "address1", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFirmAddress2.DataBindings.Add(New Binding("Text", myFirm, "address2", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFirmCity.DataBindings.Add(New Binding("Text", myFirm, "city", False, DataSourceUpdateMode.OnPropertyChanged))
        cmbFirmState.DataBindings.Add(New Binding("Text", myFirm, "state", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFirmZip.DataBindings.Add(New Binding("Text", myFirm, "zip", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFirmPhone.DataBindings.Add(New Binding("Text", myFirm, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFirmFax.DataBindings.Add(New Binding("Text", myFirm, "fax", False, DataSourceUpdateMode.OnPropertyChanged))
        txtFirmTaxID.DataBindings.Add(New Binding("Text", myFirm, "taxID", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    Private Sub lstAttorneys_DoubleClick(sender As Object, e As EventArgs) Handles lstAttorneys.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditAttorney()
    End Sub

    Private Sub lstAttorneys_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAttorneys.SelectedIndexChanged
        If (lstAttorneys.SelectedItems.Count = 0) Then
            btnRemoveAttorney.Enabled = False
            btnEditAttorney.Enabled = False
        Else
            btnRemoveAttorney.Enabled = True
            btnEditAttorney.Enabled = True
        End If
    End Sub

    Private Sub txtAttorneyFields_TextChanged(sender As Object, e As EventArgs) Handles txtAttorneyName.TextChanged, txtAttorneyEmail.TextChanged, txtAttorneyBBO.TextChanged
        ' Only the name and BBO are required. This handler covers all three boxes, so clearing the
        ' fields in AddAttorney also passes through here.
        If (txtAttorneyName.Text.Length > 0 And txtAttorneyBBO.Text.Length > 0) Then
            btnAddAttorney.Enabled = True
        Else
            btnAddAttorney.Enabled = False
        End If
    End Sub

    Private Sub WelcomeWizardControl_FinishClick(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WelcomeWizardControl.FinishClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' The firm is saved and pushed out before the update settings are stored.
        SaveFirmInfo()

        My.Settings.autoUpdates = radioAutomatic.Checked()
        ' The reminder setting is written only while its checkbox is visible; otherwise the stored
        ' value is left unchanged.
        If (chkUpdateReminder.Visible) Then
            My.Settings.updateReminder = chkUpdateReminder.Checked()
        End If
        My.Settings.Save()
    End Sub

    Private Sub btnAddAttorney_Click(sender As Object, e As EventArgs) Handles btnAddAttorney.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        AddAttorney()
    End Sub

    Private Sub btnRemoveAttorney_Click(sender As Object, e As EventArgs) Handles btnRemoveAttorney.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        RemoveAttorney()
    End Sub

    Private Sub btnEditAttorney_Click(sender As Object, e As EventArgs) Handles btnEditAttorney.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditAttorney()
    End Sub

    Private Sub frmWelcome_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Runs after Load has filled and bound the controls, so the values stay visible but
        ' read-only.
        If My.Settings.WorkOffline Then
            ' Disable online functionality

            ' Attorney creation/editing
            txtAttorneyName.Enabled = False
            txtAttorneyBBO.Enabled = False
            txtAttorneyEmail.Enabled = False
            btnAddAttorney.Enabled = False
            btnRemoveAttorney.Enabled = False
            btnEditAttorney.Enabled = False
            lstAttorneys.Enabled = False

            ' Firm creation/editing
            txtFirmAddress1.Enabled = False
            txtFirmAddress2.Enabled = False
            txtFirmCity.Enabled = False
            txtFirmFax.Enabled = False
            txtFirmName.Enabled = False
            txtFirmPhone.Enabled = False
            txtFirmTaxID.Enabled = False
            txtFirmZip.Enabled = False
            cmbFirmState.Enabled = False
        End If
    End Sub
#End Region

End Class
