' Event handlers for the divorce form's party controls, which keep the shared fields m_case,
' m_plaintiff, m_defendant and m_currentChild in step with what the user picks. Most handlers log
' the gesture through Utilities.LogUXEvent and then hand off to an Edit method for a name, address
' or attorney. The radio and check handlers copy values straight between these objects and refresh
' the matching text box. After a party object is replaced, by choosing a stored party or by a
' swap, the code calls the matching Bind method and then the Show method, so the controls follow
' the new object.
Imports System.Reflection
Imports DevExpress.XtraWizard
Imports DevExpress.XtraEditors.Controls
Imports BranoBexDB
Imports BranoBexDB.TLCommon
Imports BranoBexDB.Divorce.Common
Imports DevExpress.XtraRichEdit.API.Native
Imports DevExpress.Utils

Partial Public Class frmNHDivorce
    Inherits DevExpress.XtraEditors.XtraForm

#Region "Party Linkage"
#Region "Radio Buttons"

    ''' <summary>
    ''' All three radio buttons share this handler, and it may run for the button being unchecked as
    ''' well as the one being checked. The branch depends only on which option is checked, not on
    ''' sender, so running it again gives the same state.
    ''' </summary>
    Private Sub optCaseClientPosition_CheckedChanged(sender As Object, e As EventArgs) Handles optCasePlaintiff.CheckedChanged,
                                                                                                optCaseDefendant.CheckedChanged,
                                                                                                optCaseNeither.CheckedChanged
        If Me.optCasePlaintiff.Checked Then
            Me.m_case.clientPosition = "Petitioner"
            Me.m_case.nmcPosition = "Respondent"
            ' Nothing about attorneys changes when no Attorney is selected. A party's custom5
            ' holds the attorney's bboNum. The case attorney is put on the client's side and taken
            ' off the other party if it is there. For example, if the attorney's bboNum already
            ' sits on the defendant, choosing plaintiff moves it and blanks the defendant's
            ' attorney box.
            If TypeOf (Me.cmbCaseAttorney.SelectedItem) Is Attorney Then
                With DirectCast(Me.cmbCaseAttorney.SelectedItem, Attorney)
                    m_plaintiff.custom5 = .bboNum
                    txtPlaintiffAttorney.Text = .fullName
                    If m_defendant.custom5 = .bboNum Then
                        m_defendant.custom5 = String.Empty
                        txtDefendantAttorney.Text = String.Empty
                    End If
                End With
            End If
        ElseIf Me.optCaseDefendant.Checked Then
            Me.m_case.clientPosition = "Respondent"
            Me.m_case.nmcPosition = "Petitioner"
            ' Mirror of the plaintiff branch: the case attorney goes onto the defendant and is
            ' removed from the plaintiff if it matches.
            If TypeOf (Me.cmbCaseAttorney.SelectedItem) Is Attorney Then
                With DirectCast(Me.cmbCaseAttorney.SelectedItem, Attorney)
                    m_defendant.custom5 = .bboNum
                    txtDefendantAttorney.Text = .fullName
                    If m_plaintiff.custom5 = .bboNum Then
                        m_plaintiff.custom5 = String.Empty
                        txtPlaintiffAttorney.Text = String.Empty
                    End If
                End With
            End If
        Else

            ' Neither side is the client, so the positions and ocReference are cleared. Only the
            ' selected case attorney is removed from whichever party holds it. Attorneys that
            ' don't match its bboNum stay.
            Me.m_case.clientPosition = String.Empty
            Me.m_case.nmcPosition = String.Empty
            Me.m_case.ocReference = String.Empty
            If TypeOf (Me.cmbCaseAttorney.SelectedItem) Is Attorney Then
                With DirectCast(Me.cmbCaseAttorney.SelectedItem, Attorney)
                    If m_plaintiff.custom5 = .bboNum Then
                        m_plaintiff.custom5 = String.Empty
                        txtPlaintiffAttorney.Text = String.Empty
                    End If
                    If m_defendant.custom5 = .bboNum Then
                        m_defendant.custom5 = String.Empty
                        txtDefendantAttorney.Text = String.Empty
                    End If
                End With
            End If

        End If

    End Sub
#End Region

#Region "Plaintiff"

    Private Sub txtPlaintiffName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPlaintiffName.ButtonClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        ' Glyph buttons are told apart by caption first. A glyph captioned "Edit..." opens the
        ' name editor even if it also has an image. Any other glyph with an image opens the party
        ' chooser.
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditPlaintiffName()
        ElseIf e.Button.Kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using dlg As New dlgChooseParty
                If dlg.ShowDialog = DialogResult.OK Then
                    ' Even after OK, the plaintiff is left unchanged unless the dialog's Tag holds
                    ' a CommonParty.
                    If TypeOf dlg.Tag Is CommonParty Then
                        ' The chosen party is converted to the runtime type of the current
                        ' plaintiff and replaces the object outright. The controls are then
                        ' rebound to it and redisplayed.
                        Me.m_plaintiff = DirectCast(DirectCast(dlg.Tag, CommonParty).ConvertTo(Me.m_plaintiff.GetType), Party)
                        BindPlaintiffFields()
                        ShowPlaintiff()
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub txtPlaintiffName_DoubleClick(sender As Object, e As EventArgs) Handles txtPlaintiffName.DoubleClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditPlaintiffName()
    End Sub
#End Region

#Region "Address"

    Private Sub txtPlaintiffAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPlaintiffAddress.ButtonClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditPlaintiffAddress()
    End Sub

    Private Sub txtPlaintiffAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtPlaintiffAddress.DoubleClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditPlaintiffAddress()
    End Sub
#End Region

#Region "Attorney"

    Private Sub txtPlaintiffAttorney_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPlaintiffAttorney.ButtonClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)

        EditPlaintiffAttorney()
    End Sub

    Private Sub txtPlaintiffAttorney_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPlaintiffAttorney.DoubleClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditPlaintiffAttorney()
    End Sub

#End Region

#End Region

#Region "Defendant"

#Region "Name"

    Private Sub txtDefendantName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtDefendantName.ButtonClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        ' Same dispatch as for the plaintiff name: the "Edit..." glyph edits, and another glyph
        ' with an image picks a stored party.
        If e.Button.Kind = ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditDefendantName()
        ElseIf e.Button.Kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using dlg As New dlgChooseParty
                If dlg.ShowDialog = DialogResult.OK Then
                    If TypeOf dlg.Tag Is CommonParty Then
                        ' The defendant object is replaced with the converted pick, typed like the
                        ' current defendant, then rebound and shown.
                        Me.m_defendant = DirectCast(DirectCast(dlg.Tag, CommonParty).ConvertTo(Me.m_defendant.GetType), Party)
                        BindDefendantFields()
                        ShowDefendant()
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub txtDefendantName_DoubleClick(sender As Object, e As EventArgs) Handles txtDefendantName.DoubleClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditDefendantName()
    End Sub

#End Region

#Region "Address"

    Private Sub txtDefendantAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtDefendantAddress.ButtonClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditDefendantAddress()
    End Sub

    Private Sub txtDefendantAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtDefendantAddress.DoubleClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditDefendantAddress()
    End Sub

#End Region

#Region "Attorney"

    Private Sub txtDefendantAttorney_ButtonClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtDefendantAttorney.ButtonClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditDefendantAttorney()
    End Sub

    Private Sub txtDefendantAttorney_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDefendantAttorney.DoubleClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditDefendantAttorney()
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' The child's address is a copy of the chosen parent's address taken at this moment. Later
    ''' edits to that parent's address don't reach the child unless the option fires again. Choosing
    ''' Other copies nothing, so the child keeps whatever address it already had.
    ''' </summary>
    Private Sub optChildAddress_CheckedChanged(sender As Object, e As EventArgs) Handles optPlaintiffAddress.CheckedChanged,
                                                                                            optDefendantAddress.CheckedChanged,
                                                                                            optOtherAddress.CheckedChanged
        If optPlaintiffAddress.Checked Then
            With Me.m_plaintiff
                m_currentChild.address1 = .address1
                m_currentChild.address2 = .address2
                m_currentChild.city = .city
                m_currentChild.state = .state
                m_currentChild.stateFull = .stateFull
                m_currentChild.zip = .zip
                txtChildAddress.Text = Me.m_currentChild.AddressString
            End With
        ElseIf optDefendantAddress.Checked Then
            With Me.m_defendant
                m_currentChild.address1 = .address1
                m_currentChild.address2 = .address2
                m_currentChild.city = .city
                m_currentChild.state = .state
                m_currentChild.stateFull = .stateFull
                m_currentChild.zip = .zip
                txtChildAddress.Text = Me.m_currentChild.AddressString
            End With

        End If
    End Sub

    ''' <summary>
    ''' Only the Close button is handled here; it clears the marriage state and is logged. Other
    ''' button kinds keep their normal combo behavior and are not logged.
    ''' </summary>
    Private Sub cmbCaseMarriageState_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbCaseMarriageState.ButtonClick
        If e.Button.Kind = ButtonPredefines.Close Then
            Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
            cmbCaseMarriageState.SelectedItem = Nothing
        End If
    End Sub

    ''' <summary>
    ''' The Close button clears the birth state selection; other buttons are ignored by this
    ''' handler.
    ''' </summary>
    Private Sub cmbChildBirthState_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbChildBirthState.ButtonClick
        If e.Button.Kind = ButtonPredefines.Close Then
            Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
            cmbChildBirthState.SelectedItem = Nothing
        End If
    End Sub

    Private Sub txtCaseMarriedLastAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCaseMarriedLastAddress.ButtonClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditMarriageAddress()
    End Sub

    Private Sub txtCaseMarriedLastAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtCaseMarriedLastAddress.DoubleClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditMarriageAddress()
    End Sub

    ''' <summary>
    ''' Checking copies the defendant's address, county included, into the plaintiff and refreshes
    ''' the text box. Unchecking does nothing, so the copied address stays until it is edited.
    ''' </summary>
    Private Sub chkPlaintiffSameAddress_CheckedChanged(sender As Object, e As EventArgs) Handles chkPlaintiffSameAddress.CheckedChanged
        If chkPlaintiffSameAddress.Checked Then
            With Me.m_plaintiff
                .address1 = Me.m_defendant.address1
                .address2 = Me.m_defendant.address2
                .city = Me.m_defendant.city
                .county = Me.m_defendant.county
                .state = Me.m_defendant.state
                .stateFull = Me.m_defendant.stateFull
                .zip = Me.m_defendant.zip

                txtPlaintiffAddress.Text = .AddressString
            End With

        End If
    End Sub

    ''' <summary>
    ''' Mirror of the plaintiff check box: the plaintiff's address, county included, is copied onto
    ''' the defendant. Unchecking does not restore the old address.
    ''' </summary>
    Private Sub chkDefendantSameAddress_CheckedChanged(sender As Object, e As EventArgs) Handles chkDefendantSameAddress.CheckedChanged
        If chkDefendantSameAddress.Checked Then
            With Me.m_defendant
                .address1 = Me.m_plaintiff.address1
                .address2 = Me.m_plaintiff.address2
                .city = Me.m_plaintiff.city
                .county = Me.m_plaintiff.county
                .state = Me.m_plaintiff.state
                .stateFull = Me.m_plaintiff.stateFull
                .zip = Me.m_plaintiff.zip

                txtDefendantAddress.Text = .AddressString
            End With

        End If
    End Sub

    ''' <summary>
    ''' The last marital address is filled from the chosen spouse's address at this moment. Choosing
    ''' Other leaves the married fields as they were, for the address editor to change.
    ''' </summary>
    Private Sub optCaseMarriedAddress_CheckedChanged(sender As Object, e As EventArgs) Handles optCaseMarriedDefendant.CheckedChanged,
                                                                                                         optCaseMarriedPlaintiff.CheckedChanged,
                                                                                                         optCaseMarriedOther.CheckedChanged
        If optCaseMarriedDefendant.Checked Then
            With Me.m_defendant
                m_case.marriedAddress1 = .address1
                m_case.marriedAddress2 = .address2
                m_case.marriedCity = .city
                m_case.marriedCounty = .county
                m_case.marriedState = .state
                m_case.marriedStateFull = .stateFull
                m_case.marriedZip = .zip
                txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString
            End With
        ElseIf optCaseMarriedPlaintiff.Checked Then
            With Me.m_plaintiff
                m_case.marriedAddress1 = .address1
                m_case.marriedAddress2 = .address2
                m_case.marriedCity = .city
                m_case.marriedCounty = .county
                m_case.marriedState = .state
                m_case.marriedStateFull = .stateFull
                m_case.marriedZip = .zip
                txtCaseMarriedLastAddress.Text = m_case.MarriedAddressString
            End With

        End If
    End Sub

#Region "Swap Parties"

    ''' <summary>
    ''' All three swap buttons do the same thing. The swap saves the parties and the case at once.
    ''' </summary>
    Private Sub btnSwapParties_Click(sender As Object, e As EventArgs) Handles btnSwapRespondent.Click, btnSwapPetitioner.Click, SimpleButton1.Click
        ' SimpleButton1 is handled here along with the two named swap buttons.
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        SwapParties()
    End Sub

    ''' <summary>
    ''' The swap saves both parties and the case, then reloads the parties through the exchanged
    ''' references. For example, with plaintiff id 12 and defendant id 34, the result is pReference
    ''' "34" and dReference "12". m_plaintiff is then loaded from "34", so the former defendant
    ''' becomes the petitioner.
    ''' </summary>
    Private Sub SwapParties()
        Me.m_plaintiff.positionInCase = "Respondent"
        Me.m_plaintiff.Save()
        ' The former plaintiff's id is read after its Save and stored as the defendant reference.
        Me.m_case.dReference = CStr(m_plaintiff.id)

        Me.m_defendant.positionInCase = "Petitioner"
        Me.m_defendant.Save()
        Me.m_case.pReference = CStr(m_defendant.id)

        ' The client flips sides only if it had one. An empty clientPosition, as set by Neither,
        ' stays empty, and ocReference is not touched.
        If m_case.clientPosition = "Respondent" Then
            Me.m_case.clientPosition = "Petitioner"
            Me.m_case.nmcPosition = "Respondent"
        ElseIf Me.m_case.clientPosition = "Petitioner" Then
            Me.m_case.clientPosition = "Respondent"
            Me.m_case.nmcPosition = "Petitioner"

        End If

        ' The case is saved after both parties, so it stores the exchanged references. GetParty
        ' then loads the parties afresh by those references, replacing the objects held before the
        ' swap.
        Me.m_case.Save()
        m_plaintiff = Party.GetParty(m_case.pReference)
        m_defendant = Party.GetParty(m_case.dReference)

        ' The case view is refreshed first. Each party is then rebound and shown so the controls
        ' follow the swapped objects.
        ShowCase()
        BindPlaintiffFields()
        ShowPlaintiff()

        BindDefendantFields()
        ShowDefendant()

    End Sub
#End Region

#Region "Defendant Employer Address"

    Private Sub txtDEmployerAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtDEmployerAddress.ButtonClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        ' Clicking the button and double-clicking the box both open the same employer address
        ' editor.
        EditDEmployerAddress()
    End Sub

    Private Sub txtDEmployerAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtDEmployerAddress.DoubleClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditDEmployerAddress()
    End Sub

#End Region

#Region "Plaintiff Employer Address"

    ''' <summary>
    ''' This box handles ButtonPressed, where the other address boxes handle ButtonClick. Both of
    ''' its gestures open the same employer address editor.
    ''' </summary>
    Private Sub txtPEmployerAddress_ButtonPressed(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPEmployerAddress.ButtonPressed
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditPEmployerAddress()
    End Sub

    Private Sub txtPEmployerAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtPEmployerAddress.DoubleClick
        Utilities.LogUXEvent(MethodInfo.GetCurrentMethod.Name, Me.Name)
        EditPEmployerAddress()
    End Sub

#End Region


End Class
