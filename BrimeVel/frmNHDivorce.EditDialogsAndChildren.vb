' Opens modal dialogs to edit the plaintiff's, defendant's and current child's names, a child's
' address, and the attorney for each party, and it handles the children list on the form. Each
' editor copies fields from a shared record (m_currentChild, m_plaintiff, m_defendant) into the
' dialog and writes them back only on OK. After the dialog closes, the matching text box is always
' refreshed from the record. The attorney editors work out which kind of counsel the party's
' custom5 reference points to, preset that dialog option, and on OK may save an OpposingCounsel
' and write its id into custom5 and m_case.ocReference. Selecting, clearing, deleting and sorting
' children swap or reload m_currentChild and then call BindChildFields and ShowChild, in that
' order.
Imports BranoBexDB
Imports BranoBexDB.Divorce
Imports BranoBexDB.Divorce.Common

Partial Public Class frmNHDivorce
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Private variables"
#End Region

#Region "Edit Events"
    ''' <summary>
    ''' Loads m_currentChild's address into the shared address dialog and copies the edited values
    ''' back only when the user clicks OK.
    ''' </summary>
    Private Sub EditChildAddress()
        Using dlg As New dlgAddress()
            dlg.txtAddress1.Text = m_currentChild.address1
            dlg.txtAddress2.Text = m_currentChild.address2
            dlg.txtCity.Text = m_currentChild.city
            dlg.txtZip.Text = m_currentChild.zip
            ' The state is chosen by exact string equality against the combo items, and the loop
            ' stops at the first match; a stored state matching no item leaves the combo at its
            ' initial selection.
            For Each state As String In dlg.cmbState.Properties.Items
                If (state = m_currentChild.state) Then
                    dlg.cmbState.SelectedItem = state
                    Exit For
                End If
            Next
            ' The county row is hidden, so a child's address is edited without a county.
            dlg.CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
            If dlg.ShowDialog() = DialogResult.OK Then
                m_currentChild.address1 = dlg.txtAddress1.Text
                m_currentChild.address2 = dlg.txtAddress2.Text
                m_currentChild.city = dlg.txtCity.Text
                m_currentChild.zip = dlg.txtZip.Text
                ' With no state chosen, both state fields are cleared together so stateFull never
                ' describes a state that is no longer set.
                If dlg.cmbState.SelectedItem Is Nothing Then
                    m_currentChild.state = String.Empty
                    m_currentChild.stateFull = String.Empty
                Else
                    m_currentChild.state = dlg.cmbState.SelectedItem
                    m_currentChild.stateFull = TL2Database.GetFullStateName(m_currentChild.state)
                    ' If the full-name lookup returns an empty string, stateFull falls back to the
                    ' code itself, so the code stored in state is copied into stateFull.
                    If m_currentChild.stateFull.Length = 0 Then
                        m_currentChild.stateFull = m_currentChild.state
                    End If

                End If
            End If
        End Using
        ' Runs after the dialog closes whatever the result, so on Cancel the text box is simply
        ' rewritten from the unchanged record.
        txtChildAddress.Text = m_currentChild.AddressString
    End Sub
    ''' <summary>
    ''' The button click and the double-click both open the same editor, and each first passes its
    ''' own handler name and the form name to LogUXEvent.
    ''' </summary>
    Private Sub txtChildAddress_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildAddress.ButtonClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditChildAddress()
    End Sub

    Private Sub txtChildAddress_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtChildAddress.DoubleClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditChildAddress()
    End Sub
    ''' <summary>
    ''' Chooses the defendant's counsel. The pro se defaults start from the defendant's own contact
    ''' data, with ", Pro Se" added to the name. If the text box already shows an attorney, custom5
    ''' is resolved either to a firm Attorney (only name, bboNum and email are copied) or to a
    ''' stored OpposingCounsel. The matching dialog option is then preset. On OK the chosen option
    ''' decides what is saved and written back to m_defendant and m_case.
    ''' </summary>
    Private Sub EditDefendantAttorney()
        ' Starts as a blank counsel so that an empty text box leaves no option preset and the
        ' final text box assignment still has an object to read.
        Dim counsel As Divorce.Common.OpposingCounsel = New Divorce.Common.OpposingCounsel
        Using dlg As New dlgPartyAttorney
            With m_defendant
                dlg.m_ProSeInfo.name = .fullName & ", Pro Se"
                dlg.m_ProSeInfo.address1 = .address1
                dlg.m_ProSeInfo.address2 = .address2
                dlg.m_ProSeInfo.addressString = .AddressString
                dlg.m_ProSeInfo.city = .city
                dlg.m_ProSeInfo.state = .state
                dlg.m_ProSeInfo.stateFull = .stateFull
                dlg.m_ProSeInfo.zip = .zip
                dlg.m_ProSeInfo.phone = .phone
                dlg.m_ProSeInfo.email = .email
            End With
            If txtDefendantAttorney.Text.Length > 0 Then
                If Attorney.IsAttorneyInMyFirm(m_defendant.custom5) Then
                    Dim tmp As Attorney = Attorney.GetAttorney(m_defendant.custom5)
                    counsel.fullName = tmp.fullName
                    counsel.bboNum = tmp.bboNum
                    counsel.email = tmp.email
                Else
                    counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_defendant.custom5)
                End If
                ' When no counsel record was found (id 0), the client is Respondent, and custom5
                ' is not a firm attorney, the case's own attorney from m_case.aReference is used
                ' instead and its bboNum is stored in custom5.
                If (counsel.id = 0 AndAlso m_case.clientPosition = "Respondent" AndAlso Not Attorney.IsAttorneyInMyFirm(m_defendant.custom5)) Then
                    'pro se or my attorney
                    Dim a As Attorney = Attorney.GetAttorney(m_case.aReference)
                    counsel.fullName = a.fullName
                    counsel.bboNum = a.bboNum
                    counsel.email = a.email
                    m_defendant.custom5 = counsel.bboNum
                End If
                ' The branch order decides the classification: a pro se match (the name contains
                ' the defendant's full name and firm is empty) wins first, then a firm attorney
                ' found by bboNum, then id 0 means none, and anything else is another attorney.
                ' For example, a name equal to the defendant's full name plus ", Pro Se" with no
                ' firm is treated as pro se.
                If counsel.fullName.Contains(m_defendant.fullName) And counsel.firm.Length = 0 Then
                    'pro se attorney
                    dlg.m_ProSeInfo.name = counsel.fullName
                    dlg.m_ProSeInfo.address1 = counsel.address1
                    dlg.m_ProSeInfo.address2 = counsel.address2
                    dlg.m_ProSeInfo.addressString = counsel.AddressString
                    dlg.m_ProSeInfo.city = counsel.city
                    dlg.m_ProSeInfo.state = counsel.state
                    dlg.m_ProSeInfo.stateFull = counsel.stateFull
                    dlg.m_ProSeInfo.zip = counsel.zip
                    dlg.m_ProSeInfo.phone = counsel.phone
                    dlg.m_ProSeInfo.fax = counsel.fax
                    dlg.m_ProSeInfo.email = counsel.email
                    dlg.txtOtherName.Text = counsel.fullName
                    dlg.txtOtherAddress.Text = counsel.AddressString
                    dlg.txtOtherPhone.Text = counsel.phone
                    dlg.txtOtherFax.Text = counsel.fax
                    dlg.txtOtherEmail.Text = counsel.email
                    dlg.optProSe.Checked = True
                ElseIf counsel.bboNum.Length > 0 And Attorney.IsAttorneyInMyFirm(counsel.bboNum) Then
                    'my attorney
                    For Each a As Attorney In dlg.cmbMyAttorneys.Properties.Items
                        If a.bboNum = counsel.bboNum Then
                            dlg.cmbMyAttorneys.SelectedItem = a
                            Exit For
                        End If
                    Next
                    dlg.optMyAttorney.Checked = True
                ElseIf counsel.id = 0 Then
                    dlg.optNone.Checked = True
                Else
                    'other attorney
                    dlg.txtOtherBBO.Text = counsel.bboNum
                    dlg.txtOtherFirm.Text = counsel.firm
                    dlg.m_address.address1 = counsel.address1
                    dlg.m_address.address2 = counsel.address2
                    dlg.m_address.city = counsel.city
                    dlg.m_address.zip = counsel.zip
                    dlg.m_address.state = counsel.state
                    dlg.m_address.stateFull = counsel.stateFull
                    dlg.m_address.addressString = counsel.AddressString
                    dlg.txtOtherName.Text = counsel.fullName
                    dlg.txtOtherAddress.Text = counsel.AddressString
                    dlg.txtOtherPhone.Text = counsel.phone
                    dlg.txtOtherFax.Text = counsel.fax
                    dlg.txtOtherEmail.Text = counsel.email
                    dlg.optOtherAttorney.Checked = True
                End If
            End If
            ' Nothing is written back unless the dialog returns OK, and exactly one option branch
            ' applies.
            If dlg.ShowDialog() = DialogResult.OK Then
                If dlg.optMyAttorney.Checked Then
                    ' Picking a firm attorney stores its bboNum in custom5, makes the client
                    ' Respondent and nmcPosition Petitioner, and checks optCaseDefendant so the
                    ' form agrees with the new positions.
                    If dlg.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf dlg.cmbMyAttorneys.SelectedItem Is Attorney Then
                        Dim a As Attorney = dlg.cmbMyAttorneys.SelectedItem
                        m_defendant.custom5 = a.bboNum
                        counsel.fullName = a.fullName
                        m_case.clientPosition = "Respondent"
                        m_case.nmcPosition = "Petitioner"
                        optCaseDefendant.Checked = True
                    Else
                        ' A firm option with no Attorney selected is handled like clearing the
                        ' counsel: custom5 is emptied.
                        counsel = New Divorce.Common.OpposingCounsel()
                        m_defendant.custom5 = String.Empty
                    End If
                ElseIf dlg.optOtherAttorney.Checked Then
                    ' Builds the counsel from the dialog and links it to the defendant's id and
                    ' the case index. Save must run before counsel.id is read below, because the
                    ' assignments that follow use the id it produces.
                    counsel.fullName = dlg.txtOtherName.Text
                    counsel.bboNum = dlg.txtOtherBBO.Text
                    counsel.email = dlg.txtOtherEmail.Text
                    counsel.firm = dlg.txtOtherFirm.Text
                    counsel.address1 = dlg.m_address.address1
                    counsel.address2 = dlg.m_address.address2
                    counsel.city = dlg.m_address.city
                    counsel.zip = dlg.m_address.zip
                    counsel.state = dlg.m_address.state
                    counsel.stateFull = dlg.m_address.stateFull
                    counsel.phone = dlg.txtOtherPhone.Text
                    counsel.fax = dlg.txtOtherFax.Text
                    counsel.client_id = m_defendant.id
                    counsel.case_id = m_case.index
                    ' A failed save is reported and the edit ends there.
                    Try
                        counsel.Save()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    ' custom5 always gets the saved id; m_case.ocReference is set only when
                    ' m_case.nmcPosition is "Respondent".
                    m_defendant.custom5 = counsel.id
                    If (m_case.nmcPosition = "Respondent") Then
                        m_case.ocReference = counsel.id
                    End If
                ElseIf dlg.optProSe.Checked Then
                    ' bboNum and firm are blanked, so when the dialog is opened again the
                    ' empty-firm pro se test matches this record. The address comes from
                    ' m_ProSeInfo, not from m_address.
                    counsel.fullName = dlg.txtOtherName.Text
                    counsel.bboNum = String.Empty
                    counsel.email = dlg.txtOtherEmail.Text
                    counsel.firm = String.Empty
                    counsel.address1 = dlg.m_ProSeInfo.address1
                    counsel.address2 = dlg.m_ProSeInfo.address2
                    counsel.city = dlg.m_ProSeInfo.city
                    counsel.zip = dlg.m_ProSeInfo.zip
                    counsel.state = dlg.m_ProSeInfo.state
                    counsel.stateFull = dlg.m_ProSeInfo.stateFull
                    counsel.phone = dlg.txtOtherPhone.Text
                    counsel.fax = dlg.txtOtherFax.Text
                    counsel.client_id = m_defendant.id
                    counsel.case_id = m_case.index
                    Try
                        counsel.Save()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    m_defendant.custom5 = counsel.id
                    If (m_case.nmcPosition = "Respondent") Then
                        m_case.ocReference = counsel.id
                    End If
                ElseIf dlg.optNone.Checked Then
                    ' Clearing resets counsel, empties custom5, and empties ocReference only under
                    ' the same "Respondent" condition used when it is set.
                    counsel = New Divorce.Common.OpposingCounsel()
                    m_defendant.custom5 = String.Empty
                    If (m_case.nmcPosition = "Respondent") Then
                        m_case.ocReference = String.Empty
                    End If
                End If
            End If
        End Using
        ' Shows the name of whichever counsel was resolved or chosen. A failed save exits before
        ' this line, so the text box keeps its earlier value.
        txtDefendantAttorney.Text = counsel.fullName
    End Sub
    ''' <summary>
    ''' Works like the defendant editor with the roles swapped: "Petitioner" replaces "Respondent"
    ''' and optCasePlaintiff is checked. The firm lookups also set counsel.id to -1, and the
    ''' fallback to m_case.aReference does not test IsAttorneyInMyFirm.
    ''' </summary>
    Private Sub EditPlaintiffAttorney()
        Dim counsel As Divorce.Common.OpposingCounsel = New Divorce.Common.OpposingCounsel
        Using dlg As New dlgPartyAttorney
            With m_plaintiff
                dlg.m_ProSeInfo.name = .fullName & ", Pro Se"
                dlg.m_ProSeInfo.address1 = .address1
                dlg.m_ProSeInfo.address2 = .address2
                dlg.m_ProSeInfo.addressString = .AddressString
                dlg.m_ProSeInfo.city = .city
                dlg.m_ProSeInfo.state = .state
                dlg.m_ProSeInfo.stateFull = .stateFull
                dlg.m_ProSeInfo.zip = .zip
                dlg.m_ProSeInfo.phone = .phone
                dlg.m_ProSeInfo.email = .email
            End With
            If txtPlaintiffAttorney.Text.Length > 0 Then
                If Attorney.IsAttorneyInMyFirm(m_plaintiff.custom5) Then
                    Dim tmp As Attorney = Attorney.GetAttorney(m_plaintiff.custom5)
                    counsel.fullName = tmp.fullName
                    counsel.bboNum = tmp.bboNum
                    counsel.email = tmp.email
                    ' An id of -1 keeps a firm attorney out of both the id 0 fallback and the
                    ' "none" branch, so it is classified by name and then by bboNum.
                    counsel.id = -1
                Else
                    counsel = Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_plaintiff.custom5)
                End If
                ' If no stored counsel is found and the client is Petitioner, the case's attorney
                ' is used and its bboNum is written into custom5.
                If (counsel.id = 0 AndAlso m_case.clientPosition = "Petitioner") Then
                    'pro se or my attorney
                    Dim a As Attorney = Attorney.GetAttorney(m_case.aReference)
                    counsel.fullName = a.fullName
                    counsel.bboNum = a.bboNum
                    counsel.email = a.email
                    counsel.id = -1
                    m_plaintiff.custom5 = counsel.bboNum
                End If

                ' Uses the same classification order as the defendant editor, checking against the
                ' plaintiff's full name.
                If counsel.fullName.Contains(m_plaintiff.fullName) And counsel.firm.Length = 0 Then
                    'pro se attorney
                    dlg.m_ProSeInfo.name = counsel.fullName
                    dlg.m_ProSeInfo.address1 = counsel.address1
                    dlg.m_ProSeInfo.address2 = counsel.address2
                    dlg.m_ProSeInfo.addressString = counsel.AddressString
                    dlg.m_ProSeInfo.city = counsel.city
                    dlg.m_ProSeInfo.state = counsel.state
                    dlg.m_ProSeInfo.stateFull = counsel.stateFull
                    dlg.m_ProSeInfo.zip = counsel.zip
                    dlg.m_ProSeInfo.phone = counsel.phone
                    dlg.m_ProSeInfo.fax = counsel.fax
                    dlg.m_ProSeInfo.email = counsel.email
                    dlg.txtOtherName.Text = counsel.fullName
                    dlg.txtOtherAddress.Text = counsel.AddressString
                    dlg.txtOtherPhone.Text = counsel.phone
                    dlg.txtOtherFax.Text = counsel.fax
                    dlg.txtOtherEmail.Text = counsel.email
                    dlg.optProSe.Checked = True
                ElseIf counsel.bboNum.Length > 0 And Attorney.IsAttorneyInMyFirm(counsel.bboNum) Then
                    'my attorney
                    For Each a As Attorney In dlg.cmbMyAttorneys.Properties.Items
                        If a.bboNum = counsel.bboNum Then
                            dlg.cmbMyAttorneys.SelectedItem = a
                            Exit For
                        End If
                    Next
                    dlg.optMyAttorney.Checked = True
                ElseIf counsel.id = 0 Then
                    dlg.optNone.Checked = True
                Else
                    'other attorney
                    dlg.txtOtherBBO.Text = counsel.bboNum
                    dlg.txtOtherFirm.Text = counsel.firm
                    dlg.m_address.address1 = counsel.address1
                    dlg.m_address.address2 = counsel.address2
                    dlg.m_address.city = counsel.city
                    dlg.m_address.zip = counsel.zip
                    dlg.m_address.state = counsel.state
                    dlg.m_address.stateFull = counsel.stateFull
                    dlg.m_address.addressString = counsel.AddressString
                    dlg.txtOtherName.Text = counsel.fullName
                    dlg.txtOtherAddress.Text = counsel.AddressString
                    dlg.txtOtherPhone.Text = counsel.phone
                    dlg.txtOtherFax.Text = counsel.fax
                    dlg.txtOtherEmail.Text = counsel.email
                    dlg.optOtherAttorney.Checked = True
                End If
            End If
            If dlg.ShowDialog() = DialogResult.OK Then
                ' Applies the chosen option only when the dialog returns OK.
                If dlg.optMyAttorney.Checked Then
                    If dlg.cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf dlg.cmbMyAttorneys.SelectedItem Is Attorney Then
                        Dim a As Attorney = dlg.cmbMyAttorneys.SelectedItem
                        m_plaintiff.custom5 = a.bboNum
                        counsel.fullName = a.fullName
                        ' Choosing a firm attorney for the plaintiff makes the client Petitioner
                        ' and nmcPosition Respondent.
                        m_case.clientPosition = "Petitioner"
                        m_case.nmcPosition = "Respondent"
                        optCasePlaintiff.Checked = True
                    Else
                        counsel = New Divorce.Common.OpposingCounsel()
                        m_plaintiff.custom5 = String.Empty
                    End If
                ElseIf dlg.optOtherAttorney.Checked Then
                    ' Other attorney: the record is saved before its id is used, and it is linked
                    ' to the plaintiff and the case index.
                    counsel.fullName = dlg.txtOtherName.Text
                    counsel.bboNum = dlg.txtOtherBBO.Text
                    counsel.email = dlg.txtOtherEmail.Text
                    counsel.firm = dlg.txtOtherFirm.Text
                    counsel.address1 = dlg.m_address.address1
                    counsel.address2 = dlg.m_address.address2
                    counsel.city = dlg.m_address.city
                    counsel.zip = dlg.m_address.zip
                    counsel.state = dlg.m_address.state
                    counsel.stateFull = dlg.m_address.stateFull
                    counsel.phone = dlg.txtOtherPhone.Text
                    counsel.fax = dlg.txtOtherFax.Text
                    counsel.client_id = m_plaintiff.id
                    counsel.case_id = m_case.index
                    Try
                        counsel.Save()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    ' m_case.ocReference follows the plaintiff's counsel only when nmcPosition is
                    ' "Petitioner".
                    m_plaintiff.custom5 = counsel.id
                    If (m_case.nmcPosition = "Petitioner") Then
                        m_case.ocReference = counsel.id
                    End If
                ElseIf dlg.optProSe.Checked Then
                    ' Pro se: empty bboNum and firm, with the address taken from the dialog's pro
                    ' se info.
                    counsel.fullName = dlg.txtOtherName.Text
                    counsel.bboNum = String.Empty
                    counsel.email = dlg.txtOtherEmail.Text
                    counsel.firm = String.Empty
                    counsel.address1 = dlg.m_ProSeInfo.address1
                    counsel.address2 = dlg.m_ProSeInfo.address2
                    counsel.city = dlg.m_ProSeInfo.city
                    counsel.zip = dlg.m_ProSeInfo.zip
                    counsel.state = dlg.m_ProSeInfo.state
                    counsel.stateFull = dlg.m_ProSeInfo.stateFull
                    counsel.phone = dlg.txtOtherPhone.Text
                    counsel.fax = dlg.txtOtherFax.Text
                    counsel.client_id = m_plaintiff.id
                    counsel.case_id = m_case.index
                    Try
                        counsel.Save()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    m_plaintiff.custom5 = counsel.id
                    If (m_case.nmcPosition = "Petitioner") Then
                        m_case.ocReference = counsel.id
                    End If
                ElseIf dlg.optNone.Checked Then
                    ' Clearing empties custom5, and ocReference too under the "Petitioner"
                    ' condition.
                    counsel = New Divorce.Common.OpposingCounsel()
                    m_plaintiff.custom5 = String.Empty
                    If (m_case.nmcPosition = "Petitioner") Then
                        m_case.ocReference = String.Empty
                    End If
                End If
            End If
        End Using
        ' Reflects the final counsel name; this line is skipped when a save failed.
        txtPlaintiffAttorney.Text = counsel.fullName
    End Sub
    ''' <summary>
    ''' Shows the maiden name row, fills the dialog from m_plaintiff, writes all four name parts
    ''' back on OK, and rebuilds the text box from fullName.
    ''' </summary>
    Private Sub EditPlaintiffName()
        Using dlg As New dlgName
            dlg.LayoutControlMaidenName.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            dlg.txtFirstName.Text = m_plaintiff.firstName
            dlg.txtMiddleName.Text = m_plaintiff.middleName
            dlg.txtLastName.Text = m_plaintiff.lastName
            dlg.txtMaidenName.Text = m_plaintiff.maidenName
            If (dlg.ShowDialog = Windows.Forms.DialogResult.OK) Then
                m_plaintiff.firstName = dlg.txtFirstName.Text
                m_plaintiff.middleName = dlg.txtMiddleName.Text
                m_plaintiff.lastName = dlg.txtLastName.Text
                m_plaintiff.maidenName = dlg.txtMaidenName.Text
            End If
        End Using
        txtPlaintiffName.Text = m_plaintiff.fullName
    End Sub

    ''' <summary>
    ''' Same flow as the plaintiff name editor, applied to m_defendant.
    ''' </summary>
    Private Sub EditDefendantName()
        Using dlg As New dlgName
            dlg.LayoutControlMaidenName.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            dlg.txtFirstName.Text = m_defendant.firstName
            dlg.txtMiddleName.Text = m_defendant.middleName
            dlg.txtLastName.Text = m_defendant.lastName
            dlg.txtMaidenName.Text = m_defendant.maidenName
            If (dlg.ShowDialog = Windows.Forms.DialogResult.OK) Then
                m_defendant.firstName = dlg.txtFirstName.Text
                m_defendant.middleName = dlg.txtMiddleName.Text
                m_defendant.lastName = dlg.txtLastName.Text
                m_defendant.maidenName = dlg.txtMaidenName.Text
            End If
        End Using
        txtDefendantName.Text = m_defendant.fullName
    End Sub

    ''' <summary>
    ''' Only first, middle and last names are edited. The maiden name row's visibility is left at
    ''' the dialog's default.
    ''' </summary>
    Private Sub EditChildName()
        Using dlg As New dlgName
            dlg.txtFirstName.Text = m_currentChild.firstName
            dlg.txtMiddleName.Text = m_currentChild.middleName
            dlg.txtLastName.Text = m_currentChild.lastName
            If (dlg.ShowDialog = Windows.Forms.DialogResult.OK) Then
                m_currentChild.firstName = dlg.txtFirstName.Text
                m_currentChild.middleName = dlg.txtMiddleName.Text
                m_currentChild.lastName = dlg.txtLastName.Text
            End If
        End Using
        txtChildName.Text = m_currentChild.fullName
    End Sub
#End Region

#Region "Child events"

    ''' <summary>
    ''' Clicking a different column switches the sort column and keeps the current order. Clicking
    ''' the same column again toggles between ascending and descending. For example, column 2
    ''' ascending, then click 2, gives descending; clicking 3 next sorts column 3, still descending.
    ''' </summary>
    Private Sub lstChildren_ColumnClick(sender As Object, e As System.Windows.Forms.ColumnClickEventArgs) Handles lstChildren.ColumnClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        If Me.myListViewSorter.SortColumn <> e.Column Then
            Me.myListViewSorter.SortColumn = e.Column
        ElseIf Me.myListViewSorter.Order = SortOrder.Ascending Then
            Me.myListViewSorter.Order = SortOrder.Descending
        Else
            Me.myListViewSorter.Order = SortOrder.Ascending
        End If
        ' Re-sorts the list right away so the new column or order takes effect.
        Me.lstChildren.Sort()
    End Sub

    Private Sub btnSaveChild_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveChild.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        SaveChild()
    End Sub

    ''' <summary>
    ''' Returns before any prompt when nothing is selected, and passes True to multiItems when more
    ''' than one item is selected. Only a Yes answer deletes anything. Items whose Tag is not a
    ''' Child are skipped.
    ''' </summary>
    Private Sub DeleteChild()
        If lstChildren.SelectedItems.Count = 0 Then Return
        Using dlg As New dlgConfirmDelete
            If lstChildren.SelectedItems.Count > 1 Then dlg.multiItems(True)
            If dlg.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                For Each selectedChild As ListViewItem In lstChildren.SelectedItems
                    If TypeOf selectedChild.Tag Is BranoBexDB.Divorce.Common.Child Then
                        Try
                            CType(selectedChild.Tag, BranoBexDB.Divorce.Common.Child).Delete()
                        Catch ex As Exception
                            ' The first failed delete stops the loop; children already deleted
                            ' stay deleted, and the list is reloaded to show that.
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was an error deleting a child: " & vbNewLine & vbNewLine & ex.Message, "Error Deleting Child", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            RefreshChildList()
                            Return
                        End Try
                    End If
                Next
                ' Reloads the list once after all selected children are deleted.
                RefreshChildList()
            End If
        End Using
    End Sub
    Private Sub btnDeleteChild_Click(sender As System.Object, e As System.EventArgs) Handles btnDeleteChild.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        DeleteChild()
    End Sub

    ''' <summary>
    ''' Two glyph buttons share this handler: the one captioned "Edit..." opens the name editor, and
    ''' any other glyph button with an image opens the party chooser. A chosen CommonParty is
    ''' converted to m_currentChild's runtime type and replaces the current child object outright.
    ''' </summary>
    Private Sub txtChildName_ButtonClick(sender As System.Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildName.ButtonClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditChildName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using dlg As New dlgChooseParty
                If (dlg.ShowDialog = Windows.Forms.DialogResult.OK) Then
                    If (TypeOf dlg.Tag Is BranoBexDB.TLCommon.CommonParty) Then
                        m_currentChild = CType(CType(dlg.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_currentChild.GetType()), Common.Child)
                        ' Rebinds before showing so the controls display the newly converted
                        ' child.
                        BindChildFields()
                        ShowChild()
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub txtChildName_DoubleClick(sender As System.Object, e As System.EventArgs) Handles txtChildName.DoubleClick
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditChildName()
    End Sub

    ''' <summary>
    ''' F5 reloads the children list and Delete runs the same deletion path as the delete button.
    ''' </summary>
    Private Sub lstChildren_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles lstChildren.KeyUp
        If e.KeyCode = Keys.F5 Then
            RefreshChildList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteChild()
        End If
    End Sub

    ''' <summary>
    ''' Also fires when the selection is cleared, which the first check ignores. If the current
    ''' child has changes, Cancel returns with the edited child still bound, Yes saves it first, and
    ''' No drops the changes by binding the new selection.
    ''' </summary>
    Private Sub lstChildren_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles lstChildren.SelectedIndexChanged
        If Me.lstChildren.SelectedItems.Count = 0 Then Exit Sub
        If m_currentChild.hasChanged Then
            Dim ans As DialogResult = DevExpress.XtraEditors.XtraMessageBox.Show("Do you want to save your changes before switching children?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
            If ans = Windows.Forms.DialogResult.Cancel Then Exit Sub
            If ans = Windows.Forms.DialogResult.Yes Then SaveChild()
        End If
        ' Checked again after the prompt; when several items are selected, only the first is
        ' bound.
        If Me.lstChildren.SelectedItems.Count > 0 Then
            m_currentChild = CType(Me.lstChildren.SelectedItems(0).Tag, Common.Child)
            BindChildFields()
            ShowChild()
        End If
    End Sub

    ''' <summary>
    ''' Replaces the current child with a blank one without asking to save, so unsaved edits to the
    ''' previous child are dropped.
    ''' </summary>
    Private Sub btnClearFields_Click(sender As System.Object, e As System.EventArgs) Handles btnClearFields.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod.Name, Me.Name)
        m_currentChild = New Common.Child
        BindChildFields()
        ShowChild()
    End Sub


#End Region

End Class
