' Lets the user set who represents each divorce party, edit the names of the parties, the
' caretaker and the children, manage the child list, and choose which side is the firm's client.
' Each party's custom5 holds either a firm attorney's bboNum or the id of a saved OpposingCounsel
' record. The attorney editors tell the two apart with Attorney.IsAttorneyInMyFirm.
' m_case.clientPosition names the client side and nmcPosition names the other side; ocReference is
' only written for the side that nmcPosition names. The attorney and name editors follow one
' pattern: copy state into a modal dialog, apply its values on OK, then refresh the form's text
' box from the model.
Imports BranoBexDB
Imports DevExpress.XtraEditors.Controls
Imports System.Windows.Forms

Partial Public Class frmRIDivorce
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Utility Functions"

    ''' <summary>
    ''' Opens dlgPartyAttorney set to the defendant's current representation, then stores the choice
    ''' in m_defendant.custom5. For saved counsel it also stores the choice in m_case.ocReference
    ''' when the defendant is the non-client side. The dialog opens in one of four modes (pro se,
    ''' firm attorney, other attorney, none), chosen from the loaded counsel. EditPlaintiffAttorney
    ''' runs the same flow for the plaintiff.
    ''' </summary>
    Private Sub EditDefendantAttorney()

        ' Stays a fresh counsel object when the defendant's attorney box is empty, so a cancelled
        ' dialog writes this object's fullName back into the box at the end.
        Dim opposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel

        Using frmAttorney As New dlgPartyAttorney
            ' Pro se defaults come from the defendant's own contact data, and the name gets a ",
            ' Pro Se" suffix; a defendant named Jane Doe is offered "Jane Doe, Pro Se".
            With m_defendant
                frmAttorney.m_ProSeInfo.name = .fullName & ", Pro Se"
                frmAttorney.m_ProSeInfo.address1 = .address1
                frmAttorney.m_ProSeInfo.address2 = .address2
                frmAttorney.m_ProSeInfo.addressString = .AddressString
                frmAttorney.m_ProSeInfo.city = .city
                frmAttorney.m_ProSeInfo.state = .state
                frmAttorney.m_ProSeInfo.stateFull = .stateFull
                frmAttorney.m_ProSeInfo.zip = .zip
                frmAttorney.m_ProSeInfo.phone = .phone
                frmAttorney.m_ProSeInfo.email = .email
            End With

            ' The existing representation is only looked up when the text box shows something;
            ' with an empty box none of the four modes is set here before the dialog opens.
            If txtDefendantAttorney.Text.Length > 0 Then
                ' custom5 is read as a firm attorney's bboNum when it matches one; otherwise it is
                ' treated as an OpposingCounsel id and loaded through GetOpposingCounsel. The firm
                ' case copies only name, bboNum and email.
                If BranoBexDB.Attorney.IsAttorneyInMyFirm(m_defendant.custom5) Then
                    Dim anAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(m_defendant.custom5)
                    With anAttorney
                        opposingCounsel.fullName = .fullName
                        opposingCounsel.bboNum = .bboNum
                        opposingCounsel.email = .email
                    End With
                Else
                    opposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_defendant.custom5)
                End If

                ' The counsel still has id 0 when no record was found or when it was built from a
                ' firm Attorney above. If the firm represents the defendant and no firm attorney is
                ' set, the case attorney (m_case.aReference) replaces it, and its bboNum is written
                ' back into custom5.
                If opposingCounsel.id = 0 AndAlso m_case.clientPosition = "Defendant" AndAlso Not BranoBexDB.Attorney.IsAttorneyInMyFirm(m_defendant.custom5) Then
                    Dim anAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(m_case.aReference)
                    With anAttorney
                        opposingCounsel.fullName = .fullName
                        opposingCounsel.bboNum = .bboNum
                        opposingCounsel.email = .email
                        m_defendant.custom5 = opposingCounsel.bboNum
                    End With
                End If

                ' A counsel with no firm whose name contains the defendant's full name is taken to
                ' be the defendant appearing pro se; "Jane Doe, Pro Se" contains "Jane Doe". An
                ' empty defendant name is contained in any string, so any counsel without a firm
                ' then opens in pro se mode. Both operands of And are evaluated.
                If opposingCounsel.fullName.Contains(m_defendant.fullName) And opposingCounsel.firm.Length = 0 Then
                    'this is a pro se party
                    frmAttorney.m_ProSeInfo.name = opposingCounsel.fullName
                    frmAttorney.m_ProSeInfo.address1 = opposingCounsel.address1
                    frmAttorney.m_ProSeInfo.address2 = opposingCounsel.address2
                    frmAttorney.m_ProSeInfo.addressString = opposingCounsel.AddressString
                    frmAttorney.m_ProSeInfo.city = opposingCounsel.city
                    frmAttorney.m_ProSeInfo.state = opposingCounsel.state
                    frmAttorney.m_ProSeInfo.stateFull = opposingCounsel.stateFull
                    frmAttorney.m_ProSeInfo.zip = opposingCounsel.zip
                    frmAttorney.m_ProSeInfo.phone = opposingCounsel.phone
                    frmAttorney.m_ProSeInfo.fax = opposingCounsel.fax
                    frmAttorney.m_ProSeInfo.email = opposingCounsel.email

                    ' The shared txtOther boxes carry the pro se values, and the pro se save
                    ' branch reads name, phone, fax and email back from them after OK.
                    frmAttorney.txtOtherName.Text = opposingCounsel.fullName
                    frmAttorney.txtOtherAddress.Text = opposingCounsel.AddressString
                    frmAttorney.txtOtherPhone.Text = opposingCounsel.phone
                    frmAttorney.txtOtherFax.Text = opposingCounsel.fax
                    frmAttorney.txtOtherEmail.Text = opposingCounsel.email
                    frmAttorney.optProSe.Checked = True
                ElseIf opposingCounsel.bboNum.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(opposingCounsel.bboNum) Then
                    'this is an attorney in my firm
                    For Each item As BranoBexDB.Attorney In frmAttorney.cmbMyAttorneys.Properties.Items

                        ' The first firm attorney in the combo whose bboNum matches is selected.
                        ' If none matches, firm-attorney mode is still checked with nothing
                        ' selected, and OK then clears the representation in the branch below.
                        If item.bboNum = opposingCounsel.bboNum Then
                            frmAttorney.cmbMyAttorneys.SelectedItem = item
                            Exit For
                        End If
                    Next
                    frmAttorney.optMyAttorney.Checked = True
                ElseIf opposingCounsel.id = 0 Then
                    ' Reached when no saved record was found and the firm fallback above did not
                    ' apply, so no counsel is preselected.
                    frmAttorney.optNone.Checked = True
                Else
                    'this is an attorney that's not in my firm
                    frmAttorney.txtOtherBBO.Text = opposingCounsel.bboNum
                    ' For an outside attorney, the firm and the structured address go into the
                    ' dialog's m_address. The other-attorney save branch reads them back from
                    ' there, so they survive unchanged if the user only edits other fields.
                    frmAttorney.txtOtherFirm.Text = opposingCounsel.firm
                    frmAttorney.m_address.address1 = opposingCounsel.address1
                    frmAttorney.m_address.address2 = opposingCounsel.address2
                    frmAttorney.m_address.city = opposingCounsel.city
                    frmAttorney.m_address.zip = opposingCounsel.zip
                    frmAttorney.m_address.state = opposingCounsel.state
                    frmAttorney.m_address.stateFull = opposingCounsel.stateFull
                    frmAttorney.m_address.addressString = opposingCounsel.AddressString

                    frmAttorney.txtOtherName.Text = opposingCounsel.fullName
                    frmAttorney.txtOtherAddress.Text = opposingCounsel.AddressString
                    frmAttorney.txtOtherPhone.Text = opposingCounsel.phone
                    frmAttorney.txtOtherFax.Text = opposingCounsel.fax
                    frmAttorney.txtOtherEmail.Text = opposingCounsel.email
                    frmAttorney.optOtherAttorney.Checked = True
                End If
            End If

            ' On Cancel nothing below runs. Any custom5 rewrite done by the fallback block above
            ' has already happened and stays.
            If frmAttorney.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frmAttorney.optMyAttorney.Checked Then
                    ' Choosing a firm attorney stores its bboNum rather than a record id, and
                    ' makes the defendant the client side.
                    If Not frmAttorney.cmbMyAttorneys.SelectedItem Is Nothing And TypeOf frmAttorney.cmbMyAttorneys.SelectedItem Is BranoBexDB.Attorney Then
                        Dim anAttorney As BranoBexDB.Attorney = CType(frmAttorney.cmbMyAttorneys.SelectedItem, BranoBexDB.Attorney)
                        m_defendant.custom5 = anAttorney.bboNum
                        opposingCounsel.fullName = anAttorney.fullName
                        m_case.clientPosition = "Defendant"
                        m_case.nmcPosition = "Plaintiff"
                        ' Checking this option raises optCaseClientPosition_CheckedChanged if its
                        ' state changes, and that handler may replace custom5 with the case
                        ' attorney's bboNum. The text box is set from opposingCounsel again at the
                        ' end of this method.
                        optCaseDefendant.Checked = True
                    Else
                        ' No attorney was picked in the combo, so the representation is cleared as
                        ' in none mode.
                        opposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel()
                        m_defendant.custom5 = String.Empty
                    End If
                ElseIf frmAttorney.optOtherAttorney.Checked Then

                    ' Fields are copied onto the loaded counsel object rather than a new one, so
                    ' its id carries into Save.
                    opposingCounsel.fullName = frmAttorney.txtOtherName.Text
                    opposingCounsel.bboNum = frmAttorney.txtOtherBBO.Text
                    opposingCounsel.email = frmAttorney.txtOtherEmail.Text
                    opposingCounsel.firm = frmAttorney.txtOtherFirm.Text
                    opposingCounsel.address1 = frmAttorney.m_address.address1
                    opposingCounsel.address2 = frmAttorney.m_address.address2
                    opposingCounsel.city = frmAttorney.m_address.city
                    opposingCounsel.zip = frmAttorney.m_address.zip
                    opposingCounsel.state = frmAttorney.m_address.state
                    opposingCounsel.stateFull = frmAttorney.m_address.stateFull
                    opposingCounsel.phone = frmAttorney.txtOtherPhone.Text
                    opposingCounsel.fax = frmAttorney.txtOtherFax.Text
                    ' CInt throws if the party id or the case index cannot convert to Integer.
                    ' This runs before the Try, so the handler below does not catch it.
                    opposingCounsel.client_id = CInt(m_defendant.id)
                    opposingCounsel.case_id = CInt(m_case.index)
                    Try
                        opposingCounsel.Save()
                    Catch ex As Exception
                        ' After a failed save the method stops, so custom5 and ocReference keep
                        ' their previous values.
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message,
                                    "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    ' custom5 now holds the saved record's id as text: id 57 gives "57". The next
                    ' edit loads that through GetOpposingCounsel unless it also matches a firm
                    ' bboNum. ocReference follows only when the defendant is the non-client side.
                    m_defendant.custom5 = CStr(opposingCounsel.id)
                    If m_case.nmcPosition = "Defendant" Then m_case.ocReference = CStr(opposingCounsel.id)
                ElseIf frmAttorney.optProSe.Checked Then
                    ' Pro se storage blanks bboNum and firm. The empty firm lets the pro se test
                    ' above recognise this record when the dialog reopens, as long as the name
                    ' still contains the defendant's name.
                    opposingCounsel.fullName = frmAttorney.txtOtherName.Text
                    opposingCounsel.bboNum = String.Empty
                    opposingCounsel.email = frmAttorney.txtOtherEmail.Text
                    opposingCounsel.firm = String.Empty
                    opposingCounsel.address1 = frmAttorney.m_ProSeInfo.address1
                    opposingCounsel.address2 = frmAttorney.m_ProSeInfo.address2
                    opposingCounsel.city = frmAttorney.m_ProSeInfo.city
                    opposingCounsel.zip = frmAttorney.m_ProSeInfo.zip
                    opposingCounsel.state = frmAttorney.m_ProSeInfo.state
                    opposingCounsel.stateFull = frmAttorney.m_ProSeInfo.stateFull
                    opposingCounsel.phone = frmAttorney.txtOtherPhone.Text
                    opposingCounsel.fax = frmAttorney.txtOtherFax.Text
                    opposingCounsel.client_id = CInt(m_defendant.id)
                    opposingCounsel.case_id = CInt(m_case.index)
                    Try
                        opposingCounsel.Save()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message,
                                    "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    m_defendant.custom5 = CStr(opposingCounsel.id)
                    If m_case.nmcPosition = "Defendant" Then m_case.ocReference = CStr(opposingCounsel.id)
                ElseIf frmAttorney.optNone.Checked Then
                    ' custom5 is cleared, and so is ocReference when the defendant is the
                    ' non-client side; no stored record is deleted here.
                    opposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel()
                    m_defendant.custom5 = String.Empty
                    If m_case.nmcPosition = "Defendant" Then m_case.ocReference = String.Empty
                End If

            End If
        End Using
        ' Runs after both OK and Cancel. A failed save exits before this line, so the box keeps
        ' its previous text.
        txtDefendantAttorney.Text = opposingCounsel.fullName

    End Sub

    ''' <summary>
    ''' Plaintiff counterpart of EditDefendantAttorney, with two differences. Counsel built from a
    ''' firm attorney gets id -1. The fallback to the case attorney applies whenever nothing was
    ''' found and the plaintiff is the client side, without the extra firm check.
    ''' </summary>
    Private Sub EditPlaintiffAttorney()

        Dim opposingCounsel As New BranoBexDB.Divorce.Common.OpposingCounsel
        Using frmAttorney As New dlgPartyAttorney
            'populate the proSe defaults
            With m_plaintiff
                frmAttorney.m_ProSeInfo.name = .fullName & ", Pro Se"
                frmAttorney.m_ProSeInfo.address1 = .address1
                frmAttorney.m_ProSeInfo.address2 = .address2
                frmAttorney.m_ProSeInfo.addressString = .AddressString
                frmAttorney.m_ProSeInfo.city = .city
                frmAttorney.m_ProSeInfo.state = .state
                frmAttorney.m_ProSeInfo.stateFull = .stateFull
                frmAttorney.m_ProSeInfo.zip = .zip
                frmAttorney.m_ProSeInfo.phone = .phone
                frmAttorney.m_ProSeInfo.email = .email
            End With

            'get the opposing counsel object
            If txtPlaintiffAttorney.Text.Length > 0 Then
                If BranoBexDB.Attorney.IsAttorneyInMyFirm(m_plaintiff.custom5) Then
                    Dim anAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(m_plaintiff.custom5)
                    With anAttorney
                        opposingCounsel.fullName = .fullName
                        opposingCounsel.bboNum = .bboNum
                        opposingCounsel.email = .email
                        ' The id -1 keeps this firm-attorney counsel out of the fallback below,
                        ' which needs id 0, and out of none mode.
                        opposingCounsel.id = -1
                    End With
                Else
                    opposingCounsel = BranoBexDB.Divorce.Common.OpposingCounsel.GetOpposingCounsel(m_plaintiff.custom5)
                End If
                'handle legacy opposing counsel
                If opposingCounsel.id = 0 AndAlso m_case.clientPosition = "Plaintiff" Then
                    ' Fallback: when no saved record was found (id 0) and the firm is on the
                    ' plaintiff side, the case attorney from m_case.aReference fills in. custom5
                    ' is rewritten to that attorney's bboNum even if the dialog is then cancelled,
                    ' and the dialog opens in firm-attorney mode with that attorney selected.
                    Dim anAttorney As BranoBexDB.Attorney = BranoBexDB.Attorney.GetAttorney(m_case.aReference)
                    With anAttorney
                        opposingCounsel.fullName = .fullName
                        opposingCounsel.bboNum = .bboNum
                        opposingCounsel.email = .email
                        opposingCounsel.id = -1
                        m_plaintiff.custom5 = opposingCounsel.bboNum
                    End With
                End If
                ' Same pro se test as in the defendant editor, matched against the plaintiff's
                ' full name.
                If opposingCounsel.fullName.Contains(m_plaintiff.fullName) And opposingCounsel.firm.Length = 0 Then
                    'this is a pro se party
                    frmAttorney.m_ProSeInfo.name = opposingCounsel.fullName
                    frmAttorney.m_ProSeInfo.address1 = opposingCounsel.address1
                    frmAttorney.m_ProSeInfo.address2 = opposingCounsel.address2
                    frmAttorney.m_ProSeInfo.addressString = opposingCounsel.AddressString
                    frmAttorney.m_ProSeInfo.city = opposingCounsel.city
                    frmAttorney.m_ProSeInfo.state = opposingCounsel.state
                    frmAttorney.m_ProSeInfo.stateFull = opposingCounsel.stateFull
                    frmAttorney.m_ProSeInfo.zip = opposingCounsel.zip
                    frmAttorney.m_ProSeInfo.phone = opposingCounsel.phone
                    frmAttorney.m_ProSeInfo.fax = opposingCounsel.fax
                    frmAttorney.m_ProSeInfo.email = opposingCounsel.email

                    frmAttorney.txtOtherName.Text = opposingCounsel.fullName
                    frmAttorney.txtOtherAddress.Text = opposingCounsel.AddressString
                    frmAttorney.txtOtherPhone.Text = opposingCounsel.phone
                    frmAttorney.txtOtherFax.Text = opposingCounsel.fax
                    frmAttorney.txtOtherEmail.Text = opposingCounsel.email
                    frmAttorney.optProSe.Checked = True
                ElseIf opposingCounsel.bboNum.Length > 0 And BranoBexDB.Attorney.IsAttorneyInMyFirm(opposingCounsel.bboNum) Then
                    'this is an attorney in my firm
                    For Each item As BranoBexDB.Attorney In frmAttorney.cmbMyAttorneys.Properties.Items

                        If item.bboNum = opposingCounsel.bboNum Then
                            frmAttorney.cmbMyAttorneys.SelectedItem = item
                            Exit For
                        End If
                    Next
                    frmAttorney.optMyAttorney.Checked = True
                ElseIf opposingCounsel.id = 0 Then
                    frmAttorney.optNone.Checked = True
                Else
                    'this is an attorney that's not in my firm
                    frmAttorney.txtOtherBBO.Text = opposingCounsel.bboNum
                    frmAttorney.txtOtherFirm.Text = opposingCounsel.firm
                    frmAttorney.m_address.address1 = opposingCounsel.address1
                    frmAttorney.m_address.address2 = opposingCounsel.address2
                    frmAttorney.m_address.city = opposingCounsel.city
                    frmAttorney.m_address.zip = opposingCounsel.zip
                    frmAttorney.m_address.state = opposingCounsel.state
                    frmAttorney.m_address.stateFull = opposingCounsel.stateFull
                    frmAttorney.m_address.addressString = opposingCounsel.AddressString

                    frmAttorney.txtOtherName.Text = opposingCounsel.fullName
                    frmAttorney.txtOtherAddress.Text = opposingCounsel.AddressString
                    frmAttorney.txtOtherPhone.Text = opposingCounsel.phone
                    frmAttorney.txtOtherFax.Text = opposingCounsel.fax
                    frmAttorney.txtOtherEmail.Text = opposingCounsel.email
                    frmAttorney.optOtherAttorney.Checked = True
                End If
            End If

            If frmAttorney.ShowDialog() = Windows.Forms.DialogResult.OK Then
                If frmAttorney.optMyAttorney.Checked Then
                    ' Selecting a firm attorney makes the plaintiff the client side. It also
                    ' checks optCasePlaintiff, whose change handler may overwrite custom5 with the
                    ' case attorney's bboNum.
                    If Not frmAttorney.cmbMyAttorneys.SelectedItem Is Nothing And TypeOf frmAttorney.cmbMyAttorneys.SelectedItem Is BranoBexDB.Attorney Then
                        Dim anAttorney As BranoBexDB.Attorney = CType(frmAttorney.cmbMyAttorneys.SelectedItem, BranoBexDB.Attorney)
                        m_plaintiff.custom5 = anAttorney.bboNum
                        opposingCounsel.fullName = anAttorney.fullName
                        m_case.clientPosition = "Plaintiff"
                        m_case.nmcPosition = "Defendant"
                        optCasePlaintiff.Checked = True
                    Else
                        opposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel()
                        m_plaintiff.custom5 = String.Empty
                    End If
                ElseIf frmAttorney.optOtherAttorney.Checked Then

                    opposingCounsel.fullName = frmAttorney.txtOtherName.Text
                    opposingCounsel.bboNum = frmAttorney.txtOtherBBO.Text
                    opposingCounsel.email = frmAttorney.txtOtherEmail.Text
                    opposingCounsel.firm = frmAttorney.txtOtherFirm.Text
                    opposingCounsel.address1 = frmAttorney.m_address.address1
                    opposingCounsel.address2 = frmAttorney.m_address.address2
                    opposingCounsel.city = frmAttorney.m_address.city
                    opposingCounsel.zip = frmAttorney.m_address.zip
                    opposingCounsel.state = frmAttorney.m_address.state
                    opposingCounsel.stateFull = frmAttorney.m_address.stateFull
                    opposingCounsel.phone = frmAttorney.txtOtherPhone.Text
                    opposingCounsel.fax = frmAttorney.txtOtherFax.Text
                    ' client_id and case_id link the saved record to this plaintiff and this case.
                    opposingCounsel.client_id = CInt(m_plaintiff.id)
                    opposingCounsel.case_id = CInt(m_case.index)
                    Try
                        opposingCounsel.Save()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, _
                                    "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    ' ocReference only tracks the non-client side, so it changes here only when
                    ' nmcPosition is Plaintiff.
                    m_plaintiff.custom5 = CStr(opposingCounsel.id)
                    If m_case.nmcPosition = "Plaintiff" Then m_case.ocReference = CStr(opposingCounsel.id)
                ElseIf frmAttorney.optProSe.Checked Then
                    opposingCounsel.fullName = frmAttorney.txtOtherName.Text
                    opposingCounsel.bboNum = String.Empty
                    opposingCounsel.email = frmAttorney.txtOtherEmail.Text
                    opposingCounsel.firm = String.Empty
                    opposingCounsel.address1 = frmAttorney.m_ProSeInfo.address1
                    opposingCounsel.address2 = frmAttorney.m_ProSeInfo.address2
                    opposingCounsel.city = frmAttorney.m_ProSeInfo.city
                    opposingCounsel.zip = frmAttorney.m_ProSeInfo.zip
                    opposingCounsel.state = frmAttorney.m_ProSeInfo.state
                    opposingCounsel.stateFull = frmAttorney.m_ProSeInfo.stateFull
                    opposingCounsel.phone = frmAttorney.txtOtherPhone.Text
                    opposingCounsel.fax = frmAttorney.txtOtherFax.Text
                    opposingCounsel.client_id = CInt(m_plaintiff.id)
                    opposingCounsel.case_id = CInt(m_case.index)
                    Try
                        opposingCounsel.Save()
                    Catch ex As Exception
                        DevExpress.XtraEditors.XtraMessageBox.Show("There was a problem saving the selected attorney:" & vbCrLf & vbCrLf & ex.Message, _
                                    "Error Saving Attorney", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End Try
                    m_plaintiff.custom5 = CStr(opposingCounsel.id)
                    If m_case.nmcPosition = "Plaintiff" Then m_case.ocReference = CStr(opposingCounsel.id)
                ElseIf frmAttorney.optNone.Checked Then
                    ' custom5 is cleared, and ocReference too when the plaintiff is the non-client
                    ' side.
                    opposingCounsel = New BranoBexDB.Divorce.Common.OpposingCounsel()
                    m_plaintiff.custom5 = String.Empty
                    If m_case.nmcPosition = "Plaintiff" Then m_case.ocReference = String.Empty
                End If

            End If
        End Using
        ' Refreshes the box from whatever counsel object is current, including after Cancel, where
        ' it shows the counsel loaded before the dialog.
        txtPlaintiffAttorney.Text = opposingCounsel.fullName

    End Sub

    ''' <summary>
    ''' Edits the plaintiff's name parts, including the maiden name. Values apply only on OK, but
    ''' the text box is refreshed from fullName either way.
    ''' </summary>
    Private Sub EditPlaintiffName()
        Using theForm As New dlgName
            ' Makes the maiden name row visible; EditChildName does not set this.
            theForm.LayoutControlMaidenName.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            theForm.txtFirstName.Text = m_plaintiff.firstName
            theForm.txtMiddleName.Text = m_plaintiff.middleName
            theForm.txtLastName.Text = m_plaintiff.lastName
            theForm.txtMaidenName.Text = m_plaintiff.maidenName
            If theForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_plaintiff.firstName = theForm.txtFirstName.Text
                m_plaintiff.middleName = theForm.txtMiddleName.Text
                m_plaintiff.lastName = theForm.txtLastName.Text
                m_plaintiff.maidenName = theForm.txtMaidenName.Text
            End If
        End Using
        txtPlaintiffName.Text = m_plaintiff.fullName
    End Sub

    ''' <summary>
    ''' Same flow as EditPlaintiffName, writing into m_defendant.
    ''' </summary>
    Private Sub EditDefendantName()
        Using theForm As New dlgName
            theForm.LayoutControlMaidenName.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            theForm.txtFirstName.Text = m_defendant.firstName
            theForm.txtMiddleName.Text = m_defendant.middleName
            theForm.txtLastName.Text = m_defendant.lastName
            theForm.txtMaidenName.Text = m_defendant.maidenName
            If theForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_defendant.firstName = theForm.txtFirstName.Text
                m_defendant.middleName = theForm.txtMiddleName.Text
                m_defendant.lastName = theForm.txtLastName.Text
                m_defendant.maidenName = theForm.txtMaidenName.Text
            End If
        End Using
        txtDefendantName.Text = m_defendant.fullName
    End Sub

    ''' <summary>
    ''' Same flow as EditPlaintiffName, writing into m_caretaker.
    ''' </summary>
    Private Sub EditCaretakerName()
        Using theForm As New dlgName
            theForm.LayoutControlMaidenName.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
            theForm.txtFirstName.Text = m_caretaker.firstName
            theForm.txtMiddleName.Text = m_caretaker.middleName
            theForm.txtLastName.Text = m_caretaker.lastName
            theForm.txtMaidenName.Text = m_caretaker.maidenName
            If theForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_caretaker.firstName = theForm.txtFirstName.Text
                m_caretaker.middleName = theForm.txtMiddleName.Text
                m_caretaker.lastName = theForm.txtLastName.Text
                m_caretaker.maidenName = theForm.txtMaidenName.Text
            End If
        End Using
        txtCaretakerName.Text = m_caretaker.fullName
    End Sub

#End Region

    ''' <summary>
    ''' Edits only the first, middle and last name of m_currentChild; the maiden name row is not
    ''' made visible here.
    ''' </summary>
    Private Sub EditChildName()
        Using theForm As New dlgName
            theForm.txtFirstName.Text = m_currentChild.firstName
            theForm.txtMiddleName.Text = m_currentChild.middleName
            theForm.txtLastName.Text = m_currentChild.lastName
            If theForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                m_currentChild.firstName = theForm.txtFirstName.Text
                m_currentChild.middleName = theForm.txtMiddleName.Text
                m_currentChild.lastName = theForm.txtLastName.Text
            End If
        End Using
        txtChildName.Text = m_currentChild.fullName
    End Sub

    ''' <summary>
    ''' Clicking the sorted column again flips between ascending and descending, while clicking a
    ''' new column keeps the current order. If the list is sorted ascending on column 0, one click
    ''' on column 2 sorts it ascending and a second click sorts it descending.
    ''' </summary>
    Private Sub lstChildren_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lstChildren.ColumnClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        ' Determine whether the column is the same as the last column clicked.
        If myListViewSorter.SortColumn = e.Column Then
            ' Reverse the current sort direction for this column.
            If myListViewSorter.Order = System.Windows.Forms.SortOrder.Ascending Then
                myListViewSorter.Order = System.Windows.Forms.SortOrder.Descending
            Else
                myListViewSorter.Order = System.Windows.Forms.SortOrder.Ascending
            End If
        Else
            ' Set the column number that is to be sorted.
            myListViewSorter.SortColumn = e.Column
        End If

        ' Perform the sort with these new sort options.
        lstChildren.Sort()
    End Sub

    Private Sub btnSaveChild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveChild.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        SaveChild()
    End Sub

    ''' <summary>
    ''' Deletes every selected child record after one confirmation and skips rows whose Tag is not a
    ''' Child. On the first failed Delete the error is shown and the loop stops: children deleted
    ''' before it stay deleted and later ones are not tried. The list is refreshed after both
    ''' failure and success.
    ''' </summary>
    Private Sub DeleteChild()
        If lstChildren.SelectedItems.Count = 0 Then Exit Sub
        Using confirmDialog As New dlgConfirmDelete
            ' The confirm dialog is told when more than one row is selected.
            If lstChildren.SelectedItems.Count > 1 Then confirmDialog.multiItems(True)
            If confirmDialog.ShowDialog = Windows.Forms.DialogResult.Yes Then
                For Each item As ListViewItem In lstChildren.SelectedItems
                    If TypeOf item.Tag Is BranoBexDB.Divorce.Common.Child Then
                        Try
                            CType(item.Tag, BranoBexDB.Divorce.Common.Child).Delete()
                        Catch ex As Exception
                            DevExpress.XtraEditors.XtraMessageBox.Show("There was an error deleting a child: " & vbCrLf & vbCrLf & ex.Message,
                                          "Error Deleting Child", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            RefreshChildList()
                            Exit Sub
                        End Try
                    End If
                Next
                RefreshChildList()
            End If
        End Using

    End Sub

    Private Sub btnDeleteChild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteChild.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        DeleteChild()
    End Sub

    ''' <summary>
    ''' The Edit... glyph button opens the name editor. Any other glyph button that has an image
    ''' opens dlgChooseParty to bring an existing party in as the child.
    ''' </summary>
    Private Sub txtChildName_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditChildName()
        ElseIf e.Button.Kind = ButtonPredefines.Glyph And Not e.Button.Image Is Nothing Then
            Using theForm As New dlgChooseParty
                If theForm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    'get the chosen party
                    If TypeOf theForm.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        ' ConvertTo targets the runtime type of the current child, so
                        ' m_currentChild must not be Nothing here. The converted object replaces
                        ' the current child completely, and the fields are rebound before being
                        ' shown.
                        m_currentChild = CType(CType(theForm.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_currentChild.GetType), BranoBexDB.Divorce.Common.Child)
                        BindChildFields()
                        ShowChild()
                    End If
                End If
            End Using
        End If

    End Sub

    Private Sub txtChildName_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtChildName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        EditChildName()
    End Sub

    ''' <summary>
    ''' F5 refreshes the list; Delete removes the selected children after confirmation.
    ''' </summary>
    Private Sub lstChildren_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstChildren.KeyUp
        If e.KeyCode = Keys.F5 Then
            RefreshChildList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteChild()
        End If
    End Sub

    ''' <summary>
    ''' Also fires when the selection is cleared; that case is ignored. Unsaved changes are prompted
    ''' first: Yes saves, No discards them, and Cancel keeps the current child loaded although the
    ''' list selection has already moved.
    ''' </summary>
    Private Sub lstChildren_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstChildren.SelectedIndexChanged
        If lstChildren.SelectedItems.Count = 0 Then Exit Sub
        If m_currentChild.hasChanged Then
            Select Case DevExpress.XtraEditors.XtraMessageBox.Show("Do you want to save your changes before switching children?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.Yes
                    SaveChild()
                Case Windows.Forms.DialogResult.Cancel
                    Exit Sub
            End Select
        End If
        ' Checked again after the prompt. Only the first selected row is loaded, and CType throws
        ' if its Tag is not a Child.
        If lstChildren.SelectedItems.Count > 0 Then
            m_currentChild = CType(lstChildren.SelectedItems.Item(0).Tag, BranoBexDB.Divorce.Common.Child)
            BindChildFields()
            ShowChild()
        End If
    End Sub

    ''' <summary>
    ''' Starts a fresh Child without asking about unsaved changes to the current one.
    ''' </summary>
    Private Sub btnClearFields_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClearFields.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Me.Name)
        m_currentChild = New BranoBexDB.Divorce.Common.Child
        BindChildFields()
        ShowChild()
    End Sub
    ''' <summary>
    ''' Handles all three case-position options and reads the state from which option is checked,
    ''' not from sender. The event raised for the option being unchecked and the one for the option
    ''' being checked therefore run the same logic. The case attorney from cmbCaseAttorney goes onto
    ''' the client side's custom5 and is removed from the other party if it was there.
    ''' </summary>
    Private Sub optCaseClientPosition_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCaseNeither.CheckedChanged, optCaseDefendant.CheckedChanged, optCasePlaintiff.CheckedChanged
        If optCasePlaintiff.Checked Then
            m_case.clientPosition = "Plaintiff"
            m_case.nmcPosition = "Defendant"
            If TypeOf cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then
                Dim theAttorney As BranoBexDB.Attorney = CType(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney)
                ' With a case attorney whose bboNum is "123" selected, the plaintiff's custom5
                ' becomes "123". If the defendant's custom5 was also "123", it and the defendant's
                ' box are emptied.
                m_plaintiff.custom5 = theAttorney.bboNum
                txtPlaintiffAttorney.Text = theAttorney.fullName
                If m_defendant.custom5 = theAttorney.bboNum Then
                    m_defendant.custom5 = String.Empty
                    txtDefendantAttorney.Text = String.Empty
                End If
            End If
        ElseIf optCaseDefendant.Checked Then
            m_case.clientPosition = "Defendant"
            m_case.nmcPosition = "Plaintiff"
            If TypeOf cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then
                Dim theAttorney As BranoBexDB.Attorney = CType(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney)
                m_defendant.custom5 = theAttorney.bboNum
                txtDefendantAttorney.Text = theAttorney.fullName
                If m_plaintiff.custom5 = theAttorney.bboNum Then
                    m_plaintiff.custom5 = String.Empty
                    txtPlaintiffAttorney.Text = String.Empty
                End If
            End If
        Else
            ' Neither side is the client, so both positions and ocReference are cleared. The case
            ' attorney is removed from whichever party held it, and outside counsel stays as it
            ' was.
            m_case.clientPosition = String.Empty
            m_case.nmcPosition = String.Empty
            m_case.ocReference = String.Empty
            If TypeOf cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then
                Dim theAttorney As BranoBexDB.Attorney = CType(cmbCaseAttorney.SelectedItem, BranoBexDB.Attorney)
                If m_plaintiff.custom5 = theAttorney.bboNum Then
                    m_plaintiff.custom5 = String.Empty
                    txtPlaintiffAttorney.Text = String.Empty
                End If
                If m_defendant.custom5 = theAttorney.bboNum Then
                    m_defendant.custom5 = String.Empty
                    txtDefendantAttorney.Text = String.Empty
                End If
            End If
        End If
    End Sub

End Class
