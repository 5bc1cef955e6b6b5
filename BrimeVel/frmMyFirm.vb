' Edits the firm's stored details and its attorney list on one form. On load, the state combo is
' filled with abbreviations, the firm record is fetched, and each field control is bound to a
' property of that record, so typing updates it at once. Saving then derives the full state name,
' persists the record and pushes the update while a wait dialog shows. The attorney list is
' rebuilt from the database on first show, on F5 and after an add or edit, and each item's Tag
' carries its Attorney object for the edit and remove paths.
Imports BranoBexDB
Imports DevExpress.XtraEditors

Public Class frmMyFirm
    ''' <summary>
    ''' Load replaces this instance with the database record, and the bindings are attached to that
    ''' record, so SaveFirmInfo writes whatever the controls currently show.
    ''' </summary>
    Dim myFirm As New FirmInfo

    ''' <summary>
    ''' Edit and remove both act on SelectedItems(0), so they are enabled only while something is
    ''' selected.
    ''' </summary>
    Private Sub RibbonStatusUpdate()
        If Me.lstAttorneys.SelectedItems.Count = 0 Then
            Me.btnRemoveAttorney.Enabled = False
            Me.btnEditAttorney.Enabled = False
        Else
            Me.btnRemoveAttorney.Enabled = True
            Me.btnEditAttorney.Enabled = True
        End If
    End Sub

    Private Sub lstAttorneys_DoubleClick(sender As Object, e As EventArgs) Handles lstAttorneys.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditAttorney()
    End Sub

    Private Sub lstAttorneys_KeyUp(sender As Object, e As KeyEventArgs) Handles lstAttorneys.KeyUp
        If e.KeyCode = Keys.F5 Then
            AttorneyListRefresh()
        End If
    End Sub

    Private Sub lstAttorneys_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstAttorneys.SelectedIndexChanged
        RibbonStatusUpdate()
    End Sub

    Private Sub AddAttorney()
        Using dlg As New dlgAttorney
            dlg.Text = "Add Attorney"
            dlg.Tag = New Attorney
            ' The dialog receives a fresh Attorney through Tag, and the list is reloaded only when
            ' it returns OK.
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                AttorneyListRefresh()
            End If
        End Using
    End Sub

    Private Sub RemoveAttorney()
        If Me.lstAttorneys.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        ' Only the first selected item is acted on, even if several are selected.
        Dim selectedAttorney As Attorney = CType(Me.lstAttorneys.SelectedItems(0).Tag, Attorney)

        Using dlgDelete As New dlgConfirmDelete
            If dlgDelete.ShowDialog() = DialogResult.Yes Then
                ' The record is deleted first, and then just that item is dropped from the list
                ' without a full reload.
                selectedAttorney.Delete()
                Me.lstAttorneys.Items.Remove(lstAttorneys.SelectedItems(0))
            End If
        End Using
    End Sub

    Private Sub EditAttorney()
        If Me.lstAttorneys.SelectedItems.Count = 0 Then
            Exit Sub
        End If
        Using dlg As New dlgAttorney
            ' The dialog gets the same Attorney object the list item holds, and an OK rebuilds the
            ' list so the item's text shows the changes.
            dlg.Tag = lstAttorneys.SelectedItems(0).Tag
            If dlg.ShowDialog() = Windows.Forms.DialogResult.OK Then
                AttorneyListRefresh()
            End If
        End Using
    End Sub

    Private Sub SaveFirmInfo()
        ' The full name is looked up from the bound abbreviation just before saving, so it matches
        ' the combo's current text.
        myFirm.stateFull = TL2Database.GetFullStateName(myFirm.state)
        myFirm.Save()

        Me.Cursor = Cursors.WaitCursor
        ' The wait dialog is shown modeless, and the update runs on the UI thread between Show and
        ' Close.
        Using wait As New dlgWaitFirmInfoUpdate
            wait.Show()
            Utilities.ForceFirmInfoUpdate(myFirm)
            wait.Close()
        End Using
        Me.Cursor = Cursors.Default
        XtraMessageBox.Show("Firm information saved successfully!", "Firm Info Saved", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub AttorneyListRefresh()
        ' The list is cleared first so that a refresh does not duplicate entries.
        Me.lstAttorneys.Items.Clear()

        Dim attList As ArrayList = Attorney.GetAttorneys()
        Dim lstItemList As New List(Of ListViewItem)
        ' Redraw is suspended and the items are added in one AddRange, so the list repaints once.
        lstAttorneys.BeginUpdate()
        For Each att As BranoBexDB.Attorney In attList
            Dim lstItem As New ListViewItem
            lstItem.Tag = att
            If att.email.Length = 0 Then
                lstItem.Text = att.fullName & " (" & att.bboNum & ")"
            Else
                lstItem.Text = att.fullName & " (" & att.email & ")"
            End If
            lstItemList.Add(lstItem)
        Next
        lstAttorneys.Items.AddRange(lstItemList.ToArray())
        lstAttorneys.EndUpdate()
    End Sub

    Private Sub frmMyFirm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' First populate all of the state abbreviations
        cmbFirmState.Properties.Items.AddRange(TL2Database.GetStateAbbreviations().ToArray)

        ' Next, load the firm's official settings from the database
        myFirm = FirmInfo.GetFirm()

        ' And set the bindings so that the changes we make are raised automatically
        Me.txtFirmName.DataBindings.Add(New Binding("Text", myFirm, "name", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFirmAddress1.DataBindings.Add(New Binding("Text", myFirm, "address1", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFirmAddress2.DataBindings.Add(New Binding("Text", myFirm, "address2", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFirmCity.DataBindings.Add(New Binding("Text", myFirm, "city", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.cmbFirmState.DataBindings.Add(New Binding("Text", myFirm, "state", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFirmZip.DataBindings.Add(New Binding("Text", myFirm, "zip", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFirmPhone.DataBindings.Add(New Binding("Text", myFirm, "phone", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFirmFax.DataBindings.Add(New Binding("Text", myFirm, "fax", False, DataSourceUpdateMode.OnPropertyChanged))
        Me.txtFirmTaxID.DataBindings.Add(New Binding("Text", myFirm, "taxID", False, DataSourceUpdateMode.OnPropertyChanged))
    End Sub

    Private Sub frmMyFirm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        AttorneyListRefresh()
        RibbonStatusUpdate()
        ' Offline mode disables the edit button, the list and the first panel after the normal
        ' setup has run.
        If My.Settings.WorkOffline = True Then
            Me.btnEditAttorney.Enabled = False
            Me.lstAttorneys.Enabled = False
            Me.SplitContainer1.Panel1.Enabled = False
        End If
    End Sub

    ' Simple button routines (calling a Sub for processing)
    Private Sub btnSaveFirm_Click(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnSaveFirm.ItemClick
        ' Each ribbon handler logs its own method name and the form name before doing its work.
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        SaveFirmInfo()
    End Sub

    Private Sub btnAddAttorney_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnAddAttorney.ItemClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        AddAttorney()
    End Sub

    Private Sub btnEditAttorney_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnEditAttorney.ItemClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditAttorney()
    End Sub

    Private Sub btnRemoveAttorney_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnRemoveAttorney.ItemClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        RemoveAttorney()
    End Sub
End Class
