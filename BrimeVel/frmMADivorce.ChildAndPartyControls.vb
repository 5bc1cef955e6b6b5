' Event handlers for the children and parties tabs of the divorce form. They keep the form's
' current child, plaintiff, defendant and case objects in step with the editors on screen. Most
' handlers log the UI event and then hand off to edit, bind and show routines. After any of those
' objects is replaced, its Bind routine runs before its Show routine. The rest copy one record's
' address into another, move the selected attorney's number between the parties when the client's
' side changes, or swap the two parties and save the swap.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors

Partial Public Class frmMADivorce
    Inherits DevExpress.XtraEditors.XtraForm

#Region " Children Tab "

    Private Sub btnDeleteChild_Click(sender As Object, e As EventArgs) Handles btnDeleteChild.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        DeleteChild()
    End Sub

    ''' <summary>
    ''' The two ButtonPredefines.Glyph buttons are told apart by caption and image. A glyph button
    ''' captioned "Edit..." always takes the first branch, even if it also has an image. Any other
    ''' glyph button with an image opens the party chooser. Buttons of other kinds do nothing here.
    ''' </summary>
    Private Sub txtChildName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtChildName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        If e.Button.kind = ButtonPredefines.Glyph And e.Button.caption = "Edit..." Then
            EditChildName()
        ElseIf e.Button.kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using pChild As New dlgChooseParty
                If pChild.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If TypeOf pChild.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        ' The chosen CommonParty is converted to the runtime type of the current
                        ' child, so m_currentChild must already hold an object when the button is
                        ' pressed. The converted object replaces the current child; the old object
                        ' is not saved here.
                        m_currentChild = CType(pChild.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_currentChild.GetType)
                        BindChildFields()
                        ShowChild()
                    End If
                End If
            End Using
        End If

    End Sub

    Private Sub txtChildName_DoubleClick(sender As Object, e As EventArgs) Handles txtChildName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditChildName()
    End Sub

    ''' <summary>
    ''' F5 reloads the list and Delete removes a child. No UX event is logged for these keys, unlike
    ''' the button and double-click routes.
    ''' </summary>
    Private Sub lstChildren_KeyUp(sender As Object, e As KeyEventArgs) Handles lstChildren.KeyUp
        If e.KeyCode = Keys.F5 Then
            RefreshChildList()
        ElseIf e.KeyCode = Keys.Delete Then
            DeleteChild()
        End If
    End Sub

    ''' <summary>
    ''' Selecting a different child first offers to save unsaved changes on the current one. Cancel
    ''' leaves m_currentChild as it was; Yes saves before the switch; No drops the changes.
    ''' </summary>
    Private Sub lstChildren_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstChildren.SelectedIndexChanged
        If lstChildren.SelectedItems.Count <> 0 Then
            If m_currentChild.hasChanged Then
                Dim response As DialogResult = XtraMessageBox.Show("Do you want to save your changes before switching children?", "Save Changes?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                If response = Windows.Forms.DialogResult.Cancel Then
                    Exit Sub
                ElseIf response = Windows.Forms.DialogResult.Yes Then
                    SaveChild()
                End If
            End If

            ' The selection count is read again after the optional save, so the child taken is
            ' whatever is selected at that moment. The item's Tag holds the Child object and is
            ' assigned without an explicit cast.
            If lstChildren.SelectedItems.Count > 0 Then
                m_currentChild = lstChildren.SelectedItems.Item(0).Tag
                BindChildFields()
                ShowChild()
            End If

        End If
    End Sub

    Private Sub btnClearFields_Click(sender As Object, e As EventArgs) Handles btnClearFields.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' Clearing replaces the current child with a fresh Child object. This route does not give
        ' the unsaved-changes prompt that the list selection does.
        m_currentChild = New BranoBexDB.Divorce.Common.Child
        BindChildFields()
        ShowChild()
    End Sub

#End Region

#Region " Parties Tab "
    ''' <summary>
    ''' All three radio buttons share this handler, so it can run for the button being unchecked as
    ''' well as the one being checked. Only the button that is checked at that moment decides the
    ''' outcome. A party's custom5 holds the bboNum of the case attorney on that party's side.
    ''' </summary>
    Private Sub optCaseClientPosition_CheckedChanged(sender As Object, e As EventArgs) Handles optCaseNeither.CheckedChanged, optCaseDefendant.CheckedChanged, optCasePlaintiff.CheckedChanged

        If optCasePlaintiff.Checked Then
            m_case.clientPosition = "Plaintiff"
            m_case.nmcPosition = "Defendant"

            'Set Attorney Codes
            If TypeOf cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then

                Dim CurrentAttorney As BranoBexDB.Attorney = cmbCaseAttorney.SelectedItem
                m_plaintiff.custom5 = CurrentAttorney.bboNum
                txtPlaintiffAttorney.Text = CurrentAttorney.fullName

                'If this got switched from defendant, then clear out defendant attorney Code
                If m_defendant.custom5 = CurrentAttorney.bboNum Then
                    m_defendant.custom5 = String.Empty
                    txtDefendantAttorney.Text = String.Empty
                End If

            End If

        ElseIf optCaseDefendant.Checked Then
            m_case.clientPosition = "Defendant"
            m_case.nmcPosition = "Plaintiff"

            'Set Attorney Codes
            If TypeOf cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then

                Dim CurrentAttorney As BranoBexDB.Attorney = cmbCaseAttorney.SelectedItem
                m_defendant.custom5 = CurrentAttorney.bboNum
                txtDefendantAttorney.Text = CurrentAttorney.fullName

                'If this got switched from plaintiff, then clear out plaintiff attorney Code
                If m_plaintiff.custom5 = CurrentAttorney.bboNum Then
                    m_plaintiff.custom5 = String.Empty
                    txtPlaintiffAttorney.Text = String.Empty
                End If

            End If
        Else
            ' With neither side chosen, ocReference is cleared along with both positions. Each
            ' party's custom5 is blanked only if it matches the currently selected attorney; an
            ' attorney number that does not match is left alone.
            m_case.clientPosition = String.Empty
            m_case.nmcPosition = String.Empty
            m_case.ocReference = String.Empty

            'Clear Attorney Codes
            If TypeOf cmbCaseAttorney.SelectedItem Is BranoBexDB.Attorney Then

                Dim CurrentAttorney As BranoBexDB.Attorney = cmbCaseAttorney.SelectedItem
                If m_plaintiff.custom5 = CurrentAttorney.bboNum Then
                    m_plaintiff.custom5 = String.Empty
                    txtPlaintiffAttorney.Text = String.Empty
                End If

                If m_defendant.custom5 = CurrentAttorney.bboNum Then
                    m_defendant.custom5 = String.Empty
                    txtDefendantAttorney.Text = String.Empty
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Same dispatch as the child name button. A party picked in the chooser is converted to the
    ''' current plaintiff's runtime type and replaces m_plaintiff before the plaintiff fields are
    ''' rebound and shown.
    ''' </summary>
    Private Sub txtPlaintiffName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtPlaintiffName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        If e.Button.kind = ButtonPredefines.Glyph And e.Button.caption = "Edit..." Then
            EditPlaintiffName()
        ElseIf e.Button.kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using pParty As New dlgChooseParty
                If pParty.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If TypeOf pParty.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        m_plaintiff = CType(pParty.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_plaintiff.GetType)
                        BindPlaintiffFields()
                        ShowPlaintiff()
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub txtPlaintiffName_DoubleClick(sender As Object, e As EventArgs) Handles txtPlaintiffName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditPlaintiffName()
    End Sub

    Private Sub txtPlaintiffAddress_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtPlaintiffAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditPlaintiffAddress()
    End Sub

    Private Sub txtPlaintiffAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtPlaintiffAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditPlaintiffAddress()
    End Sub

    Private Sub txtPlaintiffAttorney_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtPlaintiffAttorney.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditPlaintiffAttorney()
    End Sub

    Private Sub txtPlaintiffAttorney_DoubleClick(sender As Object, e As EventArgs) Handles txtPlaintiffAttorney.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditPlaintiffAttorney()
    End Sub

    ''' <summary>
    ''' Mirrors the plaintiff name button for the defendant. The converted party replaces
    ''' m_defendant, so m_defendant must already hold an object.
    ''' </summary>
    Private Sub txtDefendantName_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtDefendantName.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        If e.Button.kind = ButtonPredefines.Glyph And e.Button.caption = "Edit..." Then
            EditDefendantName()
        ElseIf e.Button.kind = ButtonPredefines.Glyph And e.Button.Image IsNot Nothing Then
            Using pParty As New dlgChooseParty
                If pParty.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If TypeOf pParty.Tag Is BranoBexDB.TLCommon.CommonParty Then
                        m_defendant = CType(pParty.Tag, BranoBexDB.TLCommon.CommonParty).ConvertTo(m_defendant.GetType)
                        BindDefendantFields()
                        ShowDefendant()
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub txtDefendantName_DoubleClick(sender As Object, e As EventArgs) Handles txtDefendantName.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditDefendantName()
    End Sub

    Private Sub txtDefendantAddress_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtDefendantAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditDefendantAddress()
    End Sub

    Private Sub txtDefendantAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtDefendantAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditDefendantAddress()
    End Sub

    Private Sub txtDefendantAttorney_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtDefendantAttorney.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditDefendantAttorney()
    End Sub

    Private Sub txtDefendantAttorney_DoubleClick(sender As Object, e As EventArgs) Handles txtDefendantAttorney.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditDefendantAttorney()
    End Sub

#End Region

    ''' <summary>
    ''' Picking the plaintiff or defendant copies that party's street, city, state and zip into the
    ''' current child, but not county. Picking "other" changes nothing and keeps whatever address
    ''' the child already has. The text box is refreshed from the child's own AddressString after
    ''' the copy.
    ''' </summary>
    Private Sub optChildAddress_CheckedChanged(sender As Object, e As EventArgs) Handles optPlaintiffAddress.CheckedChanged, optDefendantAddress.CheckedChanged, optOtherAddress.CheckedChanged
        'set the child's address to one of the parties
        If optPlaintiffAddress.Checked Then
            With m_plaintiff
                m_currentChild.address1 = .address1
                m_currentChild.address2 = .address2
                m_currentChild.city = .city
                m_currentChild.state = .state
                m_currentChild.stateFull = .stateFull
                m_currentChild.zip = .zip

                txtChildAddress.Text = m_currentChild.AddressString
            End With
        ElseIf optDefendantAddress.Checked Then
            With m_defendant
                m_currentChild.address1 = .address1
                m_currentChild.address2 = .address2
                m_currentChild.city = .city
                m_currentChild.state = .state
                m_currentChild.stateFull = .stateFull
                m_currentChild.zip = .zip

                txtChildAddress.Text = m_currentChild.AddressString
            End With
        End If
    End Sub

    ''' <summary>
    ''' Only the Delete button clears the selected marriage state. The UX event is logged only in
    ''' that case.
    ''' </summary>
    Private Sub cmbCaseMarriageState_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbCaseMarriageState.ButtonClick
        If e.Button.Kind = ButtonPredefines.Delete Then
            Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            cmbCaseMarriageState.SelectedItem = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Same as the marriage state combo: the Delete button empties the child's birth state
    ''' selection, and other buttons are ignored.
    ''' </summary>
    Private Sub cmbChildBirthState_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles cmbChildBirthState.ButtonClick
        If e.Button.Kind = ButtonPredefines.Delete Then
            Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
            cmbChildBirthState.SelectedItem = Nothing
        End If
    End Sub

    Private Sub txtCaseMarriedLastAddress_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles txtCaseMarriedLastAddress.ButtonClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditMarriageAddress()
    End Sub

    Private Sub txtCaseMarriedLastAddress_DoubleClick(sender As Object, e As EventArgs) Handles txtCaseMarriedLastAddress.DoubleClick
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        EditMarriageAddress()
    End Sub

    ''' <summary>
    ''' Checking the box copies the defendant's full address, county included, into the plaintiff
    ''' record. Unchecking it does not restore the plaintiff's earlier address.
    ''' </summary>
    Private Sub chkPlaintiffSameAddress_CheckedChanged(sender As Object, e As EventArgs) Handles chkPlaintiffSameAddress.CheckedChanged
        If chkPlaintiffSameAddress.Checked Then
            With m_plaintiff
                .address1 = m_defendant.address1
                .address2 = m_defendant.address2
                .city = m_defendant.city
                .county = m_defendant.county
                .state = m_defendant.state
                .stateFull = m_defendant.stateFull
                .zip = m_defendant.zip

                txtPlaintiffAddress.Text = .AddressString
            End With
        End If
    End Sub

    ''' <summary>
    ''' The reverse of the plaintiff checkbox: the plaintiff's address is copied into the defendant.
    ''' If both boxes get checked, whichever handler runs last fixes both records to the same
    ''' address.
    ''' </summary>
    Private Sub chkDefendantSameAddress_CheckedChanged(sender As Object, e As EventArgs) Handles chkDefendantSameAddress.CheckedChanged
        If chkDefendantSameAddress.Checked Then
            With m_defendant
                .address1 = m_plaintiff.address1
                .address2 = m_plaintiff.address2
                .city = m_plaintiff.city
                .county = m_plaintiff.county
                .state = m_plaintiff.state
                .stateFull = m_plaintiff.stateFull
                .zip = m_plaintiff.zip

                txtDefendantAddress.Text = .AddressString
            End With
        End If
    End Sub

    ''' <summary>
    ''' The last marital address is filled from the chosen party's address, county included.
    ''' Choosing "other" leaves the case's married fields as they are.
    ''' </summary>
    Private Sub optCaseMarriedAddress_CheckedChanged(sender As Object, e As EventArgs) Handles optCaseMarriedOther.CheckedChanged, optCaseMarriedDefendant.CheckedChanged, optCaseMarriedPlaintiff.CheckedChanged
        If optCaseMarriedDefendant.Checked Then
            With m_defendant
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
            With m_plaintiff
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

    ''' <summary>
    ''' Both swap buttons do the same full swap, whichever side's button is pressed.
    ''' </summary>
    Private Sub btnSwapParties_Click(sender As Object, e As EventArgs) Handles btnSwapPlaintiff.Click, btnSwapDefendant.Click
        Utilities.LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        SwapParties()
    End Sub

    ''' <summary>
    ''' Each party is saved with its new positionInCase before its id is read into the case's
    ''' opposite reference. The case is then saved and both parties are reloaded from those
    ''' references. Example: plaintiff id 7 and defendant id 9 end with pReference 9 and dReference
    ''' 7, and the reloaded m_plaintiff is the record with id 9.
    ''' </summary>
    Private Sub SwapParties()

        m_plaintiff.positionInCase = "Defendant"
        m_plaintiff.Save()
        m_case.dReference = m_plaintiff.id

        m_defendant.positionInCase = "Plaintiff"
        m_defendant.Save()
        m_case.pReference = m_defendant.id

        ' The client's side flips only when it was Plaintiff or Defendant. An empty position stays
        ' empty, and nmcPosition is then left as it was.
        If m_case.clientPosition = "Defendant" Then
            m_case.clientPosition = "Plaintiff"
            m_case.nmcPosition = "Defendant"
        ElseIf m_case.clientPosition = "Plaintiff" Then
            m_case.clientPosition = "Defendant"
            m_case.nmcPosition = "Plaintiff"
        End If

        m_case.Save()

        'Reload Values
        m_plaintiff = BranoBexDB.Divorce.Common.Party.GetParty(m_case.pReference)
        m_defendant = BranoBexDB.Divorce.Common.Party.GetParty(m_case.dReference)

        'Update Fields
        ShowCase()
        BindPlaintiffFields()
        ShowPlaintiff()
        BindDefendantFields()
        ShowDefendant()
    End Sub

End Class
