' Dialog-driven editors for the plaintiff, defendant and current child of a divorce form. Each
' editor copies a record's fields into a modal dialog and shows it. Only when the user clicks OK
' are the edited values copied back, and then the matching read-only text box on the form is
' refreshed. The records m_plaintiff, m_defendant, m_currentChild and m_case are form-level state
' shared by these methods, so any edit made here is seen by the rest of the form. The attorney
' editors read the party's custom5 value as either a firm attorney's BBO number or a saved
' opposing-counsel id. They pick which dialog option to preselect, and on OK they may save a
' counsel record and change the case's client and opposing positions. Deleting children and
' sorting the list act on the children list view and reload it through RefreshChildList.
Imports BranoBexDB
Imports DevExpress.XtraEditors
Imports BranoBexDB.Constants
Imports System.Windows.Forms
Imports BranoBexDB.Divorce.Common

Partial Public Class frmMADivorce
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Private Variables and Form Loading"
#End Region
#Region "EditAddresses"
    ''' <summary>
    ''' Edits the plaintiff's postal address in dlgAddress. Fields are copied in, the dialog is
    ''' shown, and they are copied back only on OK; the state abbreviation also yields a full state
    ''' name for stateFull.
    ''' </summary>
    Private Sub EditPlaintiffAddress()
        Using dlg As New dlgAddress
            With dlg
                .txtAddress1.Text = m_plaintiff.address1
                .txtAddress2.Text = m_plaintiff.address2
                .txtCity.Text = m_plaintiff.city
                .txtZip.Text = m_plaintiff.zip
                .txtCounty.Text = m_plaintiff.county
                ' Selects the combo item whose text exactly equals the stored abbreviation. If no
                ' item matches, for example because the stored state is empty, this loop selects
                ' nothing, and OK then stores an empty state unless the user picks one.
                For Each s As String In .cmbState.Properties.Items
                    If s = m_plaintiff.state Then
                        .cmbState.SelectedItem = s
                        Exit For
                    End If
                Next

                ' On Cancel nothing in m_plaintiff changes, although the address box below is
                ' still redrawn from the unchanged record.
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    m_plaintiff.address1 = .txtAddress1.Text
                    m_plaintiff.address2 = .txtAddress2.Text
                    m_plaintiff.city = .txtCity.Text
                    m_plaintiff.zip = .txtZip.Text
                    m_plaintiff.county = .txtCounty.Text
                    ' With no state selected, both the abbreviation and the full name are cleared
                    ' together, so they never disagree.
                    If .cmbState.SelectedItem Is Nothing Then
                        m_plaintiff.state = String.Empty
                        m_plaintiff.stateFull = String.Empty
                    Else
                        m_plaintiff.state = CStr(.cmbState.SelectedItem)
                        m_plaintiff.stateFull = BranoBexDB.TL2Database.GetFullStateName(m_plaintiff.state)
                        ' When the lookup finds no full name, the abbreviation itself is used. For
                        ' a selected item "XX" that the lookup returns empty for, stateFull
                        ' becomes "XX" rather than blank.
                        If m_plaintiff.stateFull.Length = 0 Then m_plaintiff.stateFull = m_plaintiff.state
                    End If
                End If
            End With
        End Using
        ' Runs whether the dialog was accepted or cancelled. It shows the record's current
        ' formatted address.
        Me.txtPlaintiffAddress.Text = m_plaintiff.AddressString

    End Sub

    ''' <summary>
    ''' Same flow as EditPlaintiffAddress, applied to m_defendant and the defendant address box.
    ''' </summary>
    Private Sub EditDefendantAddress()
        Using dlg As New dlgAddress
            With dlg
                .txtAddress1.Text = m_defendant.address1
                .txtAddress2.Text = m_defendant.address2
                .txtCity.Text = m_defendant.city
                .txtZip.Text = m_defendant.zip
                .txtCounty.Text = m_defendant.county
                For Each s As String In .cmbState.Properties.Items
                    If s = m_defendant.state Then
                        .cmbState.SelectedItem = s
                        Exit For
                    End If
                Next

                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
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
                        m_defendant.stateFull = BranoBexDB.TL2Database.GetFullStateName(m_defendant.state)
                        If m_defendant.stateFull.Length = 0 Then m_defendant.stateFull = m_defendant.state
                    End If
                End If
            End With
        End Using
        Me.txtDefendantAddress.Text = m_defendant.AddressString
    End Sub

    ''' <summary>
    ''' Same flow as the party address editors, but for m_currentChild without a county. The county
    ''' is neither loaded nor saved, and its dialog row is hidden.
    ''' </summary>
    Private Sub EditChildAddress()
        Using dlg As New dlgAddress
            With dlg
                .txtAddress1.Text = m_currentChild.address1
                .txtAddress2.Text = m_currentChild.address2
                .txtCity.Text = m_currentChild.city
                .txtZip.Text = m_currentChild.zip

                For Each s As String In .cmbState.Properties.Items
                    If s = m_currentChild.state Then
                        .cmbState.SelectedItem = s
                        Exit For
                    End If
                Next

                ' Hides the county row before ShowDialog, so the user cannot enter a value that
                ' would then be thrown away.
                .CountyLayoutControlItem.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    m_currentChild.address1 = .txtAddress1.Text
                    m_currentChild.address2 = .txtAddress2.Text
                    m_currentChild.city = .txtCity.Text
                    m_currentChild.zip = .txtZip.Text

                    If .cmbState.SelectedItem Is Nothing Then
                        m_currentChild.state = String.Empty
                        m_currentChild.stateFull = String.Empty
                    Else
                        m_currentChild.state = CStr(.cmbState.SelectedItem)
                        m_currentChild.stateFull = BranoBexDB.TL2Database.GetFullStateName(m_currentChild.state)
                        If m_currentChild.stateFull.Length = 0 Then m_currentChild.stateFull = m_currentChild.state
                    End If
                End If
            End With
        End Using
        ' Redrawn from m_currentChild on both OK and Cancel.
        Me.txtChildAddress.Text = m_currentChild.AddressString
    End Sub

    ''' <summary>
    ''' The embedded button and a plain click on the child address box both log the event and open
    ''' the same editor.
    ''' </summary>
    Private Sub txtChildAddress_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditChildAddress()
    End Sub

    Private Sub txtChildAddress_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChildAddress.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditChildAddress()
    End Sub

#End Region
#Region "EditAttorneys"

    ''' <summary>
    ''' Loads the defendant's current representation into dlgPartyAttorney, preselects one of four
    ''' options (my-firm attorney, other counsel, pro se, none), and applies the user's choice on
    ''' OK. The other-counsel and pro-se choices save an OpposingCounsel record. A firm attorney is
    ''' kept only as a BBO number in custom5.
    ''' </summary>
    Private Sub EditDefendantAttorney()
        Dim attorney As New BranoBexDB.Divorce.Common.OpposingCounsel
        Using dlg As New dlgPartyAttorney
            With dlg
                ' Pro se details are prefilled from the defendant's own record on every call. The
                ' name gets ", Pro Se" appended, so this is what the pro se option shows when no
                ' stored representation overrides it.
                Dim info As BranoBexDB.Divorce.Common.Party = m_defendant
                .m_ProSeInfo.name = info.fullName + ", Pro Se"
                .m_ProSeInfo.address1 = info.address1
                .m_ProSeInfo.address2 = info.address2
                .m_ProSeInfo.addressString = info.AddressString
                .m_ProSeInfo.city = info.city
                .m_ProSeInfo.state = info.state
                .m_ProSeInfo.stateFull = info.stateFull
                .m_ProSeInfo.zip = info.zip
                .m_ProSeInfo.phone = info.phone
                .m_ProSeInfo.email = info.email

                ' Existing representation is loaded only when the form's attorney box already
                ' shows a name. With an empty box, attorney stays a blank OpposingCounsel and the
                ' dialog opens with its own defaults.
                If Me.txtDefendantAttorney.Text.Length > 0 Then
                    ' custom5 does double duty. A value the firm recognises is looked up as a firm
                    ' attorney's BBO number; anything else is looked up as an opposing-counsel
                    ' record.
                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(m_defendant.custom5) Then
                        Dim att As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(m_defendant.custom5)
                        attorney.fullName = att.fullName
                        attorney.bboNum = att.bboNum
                        attorney.email = att.email
                    Else
                        ' For a value that matches no stored record, the returned object's id is
                        ' expected to be 0. The checks below treat id 0 as "no counsel".
                        attorney = OpposingCounsel.GetOpposingCounsel(m_defendant.custom5)
                    End If


                    ' Fallback when nothing was found and the firm represents the defendant: the
                    ' case's own attorney (aReference) is used as the defendant's attorney.
                    If attorney.id = 0 AndAlso Not BranoBexDB.Attorney.IsAttorneyInMyFirm(m_defendant.custom5) AndAlso m_case.clientPosition = "Defendant" Then
                        Dim caseAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(m_case.aReference)
                        attorney.fullName = caseAttorney.fullName
                        attorney.bboNum = caseAttorney.bboNum
                        attorney.email = caseAttorney.email
                        ' Writes the BBO number back into custom5, so on the next call the firm
                        ' lookup above succeeds directly.
                        m_defendant.custom5 = attorney.bboNum
                    End If

                    ' Treated as pro se when the counsel name contains the party's name and no
                    ' firm is set. For a party named "A B", a saved record named "A B, Pro Se"
                    ' matches. An empty party name matches any firm-less record, since every
                    ' string contains the empty string.
                    If attorney.fullName.Contains(m_defendant.fullName) And attorney.firm.Length = 0 Then
                        .m_ProSeInfo.name = attorney.fullName
                        .m_ProSeInfo.address1 = attorney.address1
                        .m_ProSeInfo.address2 = attorney.address2
                        .m_ProSeInfo.addressString = attorney.AddressString
                        .m_ProSeInfo.city = attorney.city
                        .m_ProSeInfo.state = attorney.state
                        .m_ProSeInfo.stateFull = attorney.stateFull
                        .m_ProSeInfo.zip = attorney.zip
                        .m_ProSeInfo.phone = attorney.phone
                        .m_ProSeInfo.fax = attorney.fax
                        .m_ProSeInfo.email = attorney.email
                        .txtOtherName.Text = attorney.fullName
                        .txtOtherAddress.Text = attorney.AddressString
                        .txtOtherPhone.Text = attorney.phone
                        .txtOtherFax.Text = attorney.fax
                        .txtOtherEmail.Text = attorney.email
                        .optProSe.Checked = True
                    ElseIf attorney.bboNum.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(attorney.bboNum) Then
                        For Each att As BranoBexDB.Attorney In .cmbMyAttorneys.Properties.Items
                            If att.bboNum = attorney.bboNum Then
                                .cmbMyAttorneys.SelectedItem = att
                                Exit For
                            End If
                        Next
                        .optMyAttorney.Checked = True
                    ElseIf attorney.id = 0 Then
                        .optNone.Checked = True
                    Else
                        .txtOtherBBO.Text = attorney.bboNum
                        .txtOtherFirm.Text = attorney.firm
                        .m_address.address1 = attorney.address1
                        .m_address.address2 = attorney.address2
                        .m_address.city = attorney.city
                        .m_address.zip = attorney.zip
                        .m_address.state = attorney.state
                        .m_address.stateFull = attorney.stateFull
                        .m_address.addressString = attorney.AddressString
                        .txtOtherName.Text = attorney.fullName
                        .txtOtherAddress.Text = attorney.AddressString
                        .txtOtherPhone.Text = attorney.phone
                        .txtOtherFax.Text = attorney.fax
                        .txtOtherEmail.Text = attorney.email
                        .optOtherAttorney.Checked = True
                    End If
                End If
                ' Only OK changes any state. On Cancel the attorney box is reset to whatever was
                ' loaded above.
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    If .optMyAttorney.Checked Then
                        ' TypeOf on Nothing is False, so with no selection the whole test fails
                        ' and the else branch clears the attorney, even though And evaluates both
                        ' sides.
                        If .cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf (.cmbMyAttorneys.SelectedItem) Is BranoBexDB.Attorney Then
                            Dim att As BranoBexDB.Attorney = DirectCast(.cmbMyAttorneys.SelectedItem, BranoBexDB.Attorney)
                            m_defendant.custom5 = att.bboNum
                            attorney.fullName = att.fullName
                            ' Picking a firm attorney for the defendant means the firm represents
                            ' the defendant. The case positions and the form's position option are
                            ' switched to match.
                            m_case.clientPosition = "Defendant"
                            m_case.nmcPosition = "Plaintiff"
                            Me.optCaseDefendant.Checked = True
                        Else
                            ' My-firm was chosen without picking an attorney, so the defendant is
                            ' recorded as having no attorney.
                            attorney = New BranoBexDB.Divorce.Common.OpposingCounsel
                            m_defendant.custom5 = String.Empty
                        End If


                    ' Other counsel is built from the dialog fields and the m_address filled by
                    ' the dialog, then saved as a record.
                    ElseIf .optOtherAttorney.Checked Then
                        attorney.fullName = .txtOtherName.Text
                        attorney.bboNum = .txtOtherBBO.Text
                        attorney.email = .txtOtherEmail.Text
                        attorney.firm = .txtOtherFirm.Text
                        attorney.address1 = .m_address.address1
                        attorney.address2 = .m_address.address2
                        attorney.city = .m_address.city
                        attorney.zip = .m_address.zip
                        attorney.state = .m_address.state
                        attorney.stateFull = .m_address.stateFull
                        attorney.phone = .txtOtherPhone.Text
                        attorney.fax = .txtOtherFax.Text

                        ' The record is tied to this party and this case before saving. A save
                        ' error is reported, and the choice is then left unapplied.
                        attorney.client_id = m_defendant.id
                        attorney.case_id = m_case.index
                        Try
                            attorney.Save()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbNewLine & vbNewLine & ex.Message, "Error Saving Attorney", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try

                        ' custom5 now holds the saved record's id. The case's opposing-counsel
                        ' reference follows it only when the defendant is the non-client side.
                        m_defendant.custom5 = attorney.id
                        If m_case.nmcPosition = "Defendant" Then m_case.ocReference = attorney.id

                    ' Pro se is saved as a counsel record with no BBO number or firm, using the
                    ' address captured in m_ProSeInfo. On the next call the record is detected
                    ' again by the name rule above.
                    ElseIf .optProSe.Checked Then
                        attorney.fullName = .txtOtherName.Text
                        attorney.bboNum = String.Empty
                        attorney.email = .txtOtherEmail.Text
                        attorney.firm = String.Empty
                        attorney.address1 = .m_ProSeInfo.address1
                        attorney.address2 = .m_ProSeInfo.address2
                        attorney.city = .m_ProSeInfo.city
                        attorney.zip = .m_ProSeInfo.zip
                        attorney.state = .m_ProSeInfo.state
                        attorney.stateFull = .m_ProSeInfo.stateFull
                        attorney.phone = .txtOtherPhone.Text
                        attorney.fax = .txtOtherFax.Text

                        attorney.client_id = m_defendant.id
                        attorney.case_id = m_case.index
                        Try
                            attorney.Save()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbNewLine & vbNewLine & ex.Message, "Error Saving Attorney", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try
                        m_defendant.custom5 = attorney.id
                        If m_case.nmcPosition = "Defendant" Then m_case.ocReference = attorney.id
                    ' Clearing representation empties custom5, and also the case's
                    ' opposing-counsel reference if the defendant is the non-client side.
                    ElseIf .optNone.Checked Then
                        attorney = New OpposingCounsel
                        m_defendant.custom5 = String.Empty
                        If m_case.nmcPosition = "Defendant" _
                        Then m_case.ocReference = String.Empty
                    End If
                End If

            End With
        End Using
        ' Skipped when a save fails, because Exit Sub returns earlier, so the box keeps its
        ' previous text. On Cancel it shows the name loaded before the dialog opened.
        Me.txtDefendantAttorney.Text = attorney.fullName
    End Sub

    ''' <summary>
    ''' Mirror of EditDefendantAttorney for m_plaintiff and the plaintiff positions. Here a firm
    ''' attorney is marked with id -1 instead of relying on an extra firm check, which keeps the
    ''' id-0 tests below from treating it as "no counsel".
    ''' </summary>
    Private Sub EditPlaintiffAttorney()
        Dim attorney As New BranoBexDB.Divorce.Common.OpposingCounsel
        Using dlg As New dlgPartyAttorney
            With dlg
                Dim info As BranoBexDB.Divorce.Common.Party = m_plaintiff
                .m_ProSeInfo.name = info.fullName + ", Pro Se"
                .m_ProSeInfo.address1 = info.address1
                .m_ProSeInfo.address2 = info.address2
                .m_ProSeInfo.addressString = info.AddressString
                .m_ProSeInfo.city = info.city
                .m_ProSeInfo.state = info.state
                .m_ProSeInfo.stateFull = info.stateFull
                .m_ProSeInfo.zip = info.zip
                .m_ProSeInfo.phone = info.phone
                .m_ProSeInfo.email = info.email

                If Me.txtPlaintiffAttorney.Text.Length > 0 Then
                    If BranoBexDB.Attorney.IsAttorneyInMyFirm(m_plaintiff.custom5) Then
                        Dim att As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(m_plaintiff.custom5)
                        attorney.fullName = att.fullName
                        attorney.bboNum = att.bboNum
                        attorney.email = att.email
                        ' The -1 marker makes the fallback below and the "none" preselection both
                        ' skip a firm attorney that was found.
                        attorney.id = -1
                    Else
                        attorney = OpposingCounsel.GetOpposingCounsel(m_plaintiff.custom5)
                    End If
                    ' Fallback when no record was found and the firm represents the plaintiff: the
                    ' case's own attorney is used as the plaintiff's attorney.
                    If attorney.id = 0 AndAlso m_case.clientPosition = "Plaintiff" Then
                        Dim caseAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(m_case.aReference)
                        attorney.fullName = caseAttorney.fullName
                        attorney.bboNum = caseAttorney.bboNum
                        attorney.email = caseAttorney.email
                        ' Marked -1 for the same reason as above, and the BBO number is written to
                        ' custom5 so the next call finds it through the firm lookup.
                        attorney.id = -1
                        m_plaintiff.custom5 = attorney.bboNum
                    End If
                    ' The same pro se rule as for the defendant, with the plaintiff's name.
                    If attorney.fullName.Contains(m_plaintiff.fullName) And attorney.firm.Length = 0 Then
                        .m_ProSeInfo.name = attorney.fullName
                        .m_ProSeInfo.address1 = attorney.address1
                        .m_ProSeInfo.address2 = attorney.address2
                        .m_ProSeInfo.addressString = attorney.AddressString
                        .m_ProSeInfo.city = attorney.city
                        .m_ProSeInfo.state = attorney.state
                        .m_ProSeInfo.stateFull = attorney.stateFull
                        .m_ProSeInfo.zip = attorney.zip
                        .m_ProSeInfo.phone = attorney.phone
                        .m_ProSeInfo.fax = attorney.fax
                        .m_ProSeInfo.email = attorney.email
                        .txtOtherName.Text = attorney.fullName
                        .txtOtherAddress.Text = attorney.AddressString
                        .txtOtherPhone.Text = attorney.phone
                        .txtOtherFax.Text = attorney.fax
                        .txtOtherEmail.Text = attorney.email
                        .optProSe.Checked = True
                    ElseIf attorney.bboNum.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(attorney.bboNum) Then
                        For Each att As BranoBexDB.Attorney In .cmbMyAttorneys.Properties.Items
                            If att.bboNum = attorney.bboNum Then
                                .cmbMyAttorneys.SelectedItem = att
                                Exit For
                            End If
                        Next
                        .optMyAttorney.Checked = True
                    ElseIf attorney.id = 0 Then
                        .optNone.Checked = True
                    Else
                        .txtOtherBBO.Text = attorney.bboNum
                        .txtOtherFirm.Text = attorney.firm
                        .m_address.address1 = attorney.address1
                        .m_address.address2 = attorney.address2
                        .m_address.city = attorney.city
                        .m_address.zip = attorney.zip
                        .m_address.state = attorney.state
                        .m_address.stateFull = attorney.stateFull
                        .m_address.addressString = attorney.AddressString
                        .txtOtherName.Text = attorney.fullName
                        .txtOtherAddress.Text = attorney.AddressString
                        .txtOtherPhone.Text = attorney.phone
                        .txtOtherFax.Text = attorney.fax
                        .txtOtherEmail.Text = attorney.email
                        .optOtherAttorney.Checked = True
                    End If
                End If
                ' Only OK changes any state.
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    If .optMyAttorney.Checked Then
                        If .cmbMyAttorneys.SelectedItem IsNot Nothing And TypeOf (.cmbMyAttorneys.SelectedItem) Is BranoBexDB.Attorney Then
                            Dim att As BranoBexDB.Attorney = DirectCast(.cmbMyAttorneys.SelectedItem, BranoBexDB.Attorney)
                            m_plaintiff.custom5 = att.bboNum
                            attorney.fullName = att.fullName
                            ' Choosing a firm attorney for the plaintiff makes the firm the
                            ' plaintiff's counsel, and the case positions and the form option
                            ' switch to match.
                            m_case.clientPosition = "Plaintiff"
                            m_case.nmcPosition = "Defendant"
                            Me.optCasePlaintiff.Checked = True
                        Else
                            attorney = New BranoBexDB.Divorce.Common.OpposingCounsel
                            m_plaintiff.custom5 = String.Empty
                        End If
                    ' Other counsel is saved as a record tied to this plaintiff and case. A save
                    ' error shows a message and leaves everything unapplied.
                    ElseIf .optOtherAttorney.Checked Then
                        attorney.fullName = .txtOtherName.Text
                        attorney.bboNum = .txtOtherBBO.Text
                        attorney.email = .txtOtherEmail.Text
                        attorney.firm = .txtOtherFirm.Text
                        attorney.address1 = .m_address.address1
                        attorney.address2 = .m_address.address2
                        attorney.city = .m_address.city
                        attorney.zip = .m_address.zip
                        attorney.state = .m_address.state
                        attorney.stateFull = .m_address.stateFull
                        attorney.phone = .txtOtherPhone.Text
                        attorney.fax = .txtOtherFax.Text

                        attorney.client_id = m_plaintiff.id
                        attorney.case_id = m_case.index
                        Try
                            attorney.Save()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbNewLine & vbNewLine & ex.Message, "Error Saving Attorney", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try

                        ' custom5 takes the saved id. The opposing-counsel reference is updated
                        ' only when the plaintiff is the non-client side.
                        m_plaintiff.custom5 = attorney.id
                        If m_case.nmcPosition = "Plaintiff" Then m_case.ocReference = attorney.id

                    ' Pro se is saved as a counsel record without a BBO number or firm, using the
                    ' m_ProSeInfo address.
                    ElseIf .optProSe.Checked Then
                        attorney.fullName = .txtOtherName.Text
                        attorney.bboNum = String.Empty
                        attorney.email = .txtOtherEmail.Text
                        attorney.firm = String.Empty
                        attorney.address1 = .m_ProSeInfo.address1
                        attorney.address2 = .m_ProSeInfo.address2
                        attorney.city = .m_ProSeInfo.city
                        attorney.zip = .m_ProSeInfo.zip
                        attorney.state = .m_ProSeInfo.state
                        attorney.stateFull = .m_ProSeInfo.stateFull
                        attorney.phone = .txtOtherPhone.Text
                        attorney.fax = .txtOtherFax.Text
                        attorney.client_id = m_plaintiff.id
                        attorney.case_id = m_case.index
                        Try
                            attorney.Save()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbNewLine & vbNewLine & ex.Message, "Error Saving Attorney", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Exit Sub
                        End Try

                        m_plaintiff.custom5 = attorney.id
                        If m_case.nmcPosition = "Plaintiff" Then m_case.ocReference = attorney.id
                    ' Clearing representation empties custom5, and also the case reference when
                    ' the plaintiff is the non-client side.
                    ElseIf .optNone.Checked Then
                        attorney = New OpposingCounsel
                        m_plaintiff.custom5 = String.Empty
                        If m_case.nmcPosition = "Plaintiff" _
                                Then m_case.ocReference = String.Empty
                    End If
                End If

            End With
        End Using
        ' Not reached after a failed save. Otherwise it shows the resulting name, or blank for
        ' "none".
        Me.txtPlaintiffAttorney.Text = attorney.fullName
    End Sub

#End Region
#Region "Edit Names"
    ''' <summary>
    ''' Edits the plaintiff's name parts, with the maiden-name row forced visible. Values are copied
    ''' back only on OK.
    ''' </summary>
    Private Sub EditPlaintiffName()
        Using dlg As New dlgName
            With dlg
                .LayoutControlMaidenName.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                .txtFirstName.Text = m_plaintiff.firstName
                .txtMiddleName.Text = m_plaintiff.middleName
                .txtLastName.Text = m_plaintiff.lastName
                .txtMaidenName.Text = m_plaintiff.maidenName
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    m_plaintiff.firstName = .txtFirstName.Text
                    m_plaintiff.middleName = .txtMiddleName.Text
                    m_plaintiff.lastName = .txtLastName.Text
                    m_plaintiff.maidenName = .txtMaidenName.Text
                End If
            End With
        End Using
        ' Rebuilt from the record's fullName on OK or Cancel, so the box reflects whatever that
        ' property combines.
        Me.txtPlaintiffName.Text = m_plaintiff.fullName
    End Sub

    ''' <summary>
    ''' Same as EditPlaintiffName for the defendant, including the maiden-name row.
    ''' </summary>
    Private Sub EditDefendantName()
        Using dlg As New dlgName
            With dlg
                .LayoutControlMaidenName.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                .txtFirstName.Text = m_defendant.firstName
                .txtMiddleName.Text = m_defendant.middleName
                .txtLastName.Text = m_defendant.lastName
                .txtMaidenName.Text = m_defendant.maidenName
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    m_defendant.firstName = .txtFirstName.Text
                    m_defendant.middleName = .txtMiddleName.Text
                    m_defendant.lastName = .txtLastName.Text
                    m_defendant.maidenName = .txtMaidenName.Text
                End If
            End With
        End Using
        ' Refreshed on both OK and Cancel.
        Me.txtDefendantName.Text = m_defendant.fullName
    End Sub

    ''' <summary>
    ''' Child names have no maiden name. The row is not made visible here, and only first, middle
    ''' and last names are read back.
    ''' </summary>
    Private Sub EditChildName()
        Using dlg As New dlgName
            With dlg
                .txtFirstName.Text = m_currentChild.firstName
                .txtMiddleName.Text = m_currentChild.middleName
                .txtLastName.Text = m_currentChild.lastName
                If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                    m_currentChild.firstName = .txtFirstName.Text
                    m_currentChild.middleName = .txtMiddleName.Text
                    m_currentChild.lastName = .txtLastName.Text
                End If
            End With
        End Using
        Me.txtChildName.Text = m_currentChild.fullName
    End Sub
#End Region
#Region "ChildEventHandlers"

    ''' <summary>
    ''' Clicking the sorted column reverses its order. Clicking another column switches to it and
    ''' keeps the current order. For example, after two clicks on column 2 it is sorted descending;
    ''' a click on column 3 then sorts column 3 descending.
    ''' </summary>
    Private Sub lstChildren_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstChildren.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        If Me.myListViewSorter.SortColumn = e.Column Then
            If Me.myListViewSorter.Order = Windows.Forms.SortOrder.Ascending Then
                Me.myListViewSorter.Order = Windows.Forms.SortOrder.Descending
            Else
                Me.myListViewSorter.Order = Windows.Forms.SortOrder.Ascending
            End If
        Else
            Me.myListViewSorter.SortColumn = e.Column
        End If
        ' Sort is called explicitly, because changing the sorter's properties does not reorder the
        ' items.
        Me.lstChildren.Sort()
    End Sub

    Private Sub btnSaveChild_Click(sender As Object, e As EventArgs) Handles btnSaveChild.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' The click only logs the event; the actual saving is done by SaveChild.
        Me.SaveChild()
    End Sub

    ''' <summary>
    ''' Deletes every selected child after the user confirms, then reloads the list. Nothing happens
    ''' with no selection or when the user does not answer Yes.
    ''' </summary>
    Private Sub DeleteChild()
        If Me.lstChildren.SelectedItems.Count = 0 Then Exit Sub

        Using dlg As New dlgConfirmDelete
            ' Tells the confirmation dialog that more than one item is selected.
            If Me.lstChildren.SelectedItems.Count > 1 Then dlg.multiItems(True)
            If dlg.ShowDialog = Windows.Forms.DialogResult.Yes Then
                For Each item As System.Windows.Forms.ListViewItem In Me.lstChildren.SelectedItems
                    ' Items whose Tag is not a Child are skipped silently.
                    If TypeOf (item.Tag) Is BranoBexDB.Divorce.Common.Child Then
                        Try
                            DirectCast(item.Tag, BranoBexDB.Divorce.Common.Child).Delete()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was an error deleting a child: " & vbNewLine & vbNewLine & ex.Message, "Error Deleting Child", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error)
                            Me.RefreshChildList()
                            Exit Sub
                        End Try
                    End If
                Next
                ' Reloads the list after every delete has succeeded, so the removed rows
                ' disappear.
                Me.RefreshChildList()
            End If
        End Using
    End Sub
#End Region

End Class
