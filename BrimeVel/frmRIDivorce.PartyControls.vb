' Event handlers for the divorce form's party, child-parent and address controls, built around the
' form's shared objects m_plaintiff, m_defendant, m_caretaker, m_currentChild and m_case. Most
' handlers log the UI event first and then hand off to an Edit method or to a party chooser, so
' the same editor opens whether the user clicks a button or double-clicks the field. The address
' options and checkboxes copy fields from one party into another object at the moment they change,
' which makes each copy a snapshot: later edits to the source do not flow through. SwapParties is
' the one path that writes to storage here, saving both parties and the case before reloading
' them.
Imports BranoBexDB

Partial Public Class frmRIDivorce
    Inherits DevExpress.XtraEditors.XtraForm

    ''' <summary>
    ''' Glyph buttons are told apart by caption first: a glyph captioned exactly "Edit..." opens the
    ''' name editor, and any other glyph that has an image opens the party chooser. A glyph with
    ''' both that caption and an image takes the first branch. VB's And does not short-circuit, so
    ''' both sides of each test are always evaluated.
    ''' </summary>
    Private Sub txtPlaintiffName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPlaintiffName.ButtonClick
        ' Every handler logs its own method name together with the form's Name before doing
        ' anything, so the log records the gesture even when the action is later cancelled.
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditPlaintiffName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And Not e.Button.Image Is Nothing Then
            Using dlgCBE As New dlgChooseParty
                If dlgCBE.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Even after OK, the plaintiff is left untouched unless the chooser left a
                    ' CommonParty in its Tag; a Nothing or other Tag is ignored.
                    If TypeOf (dlgCBE.Tag) Is TLCommon.CommonParty Then
                        ' GetType is called on the current m_plaintiff, so the field must already
                        ' hold an object; the chosen party is converted to that same runtime type
                        ' and replaces the old reference entirely.
                        m_plaintiff = CType(CType(dlgCBE.Tag, TLCommon.CommonParty).ConvertTo(m_plaintiff.GetType), BranoBexDB.Divorce.Common.Party)
                        ' Binding and display run only after the field has been replaced, so both
                        ' work on the newly chosen party rather than the previous one.
                        BindPlaintiffFields()
                        ShowPlaintiff()
                    End If
                End If
            End Using
        End If
    End Sub

    Private Sub txtPlaintiffName_DoubleClick(sender As Object, e As System.EventArgs) Handles txtPlaintiffName.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditPlaintiffName()
    End Sub

    ''' <summary>
    ''' Any button on the address field opens the address editor; unlike the name field, the button
    ''' kind is not checked.
    ''' </summary>
    Private Sub txtPlaintiffAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPlaintiffAddress.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditPlaintiffAddress()
    End Sub
    Private Sub txtPlaintiffAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtPlaintiffAddress.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditPlaintiffAddress()
    End Sub

    Private Sub txtPlaintiffAttorney_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPlaintiffAttorney.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditPlaintiffAttorney()
    End Sub
    Private Sub txtPlaintiffAttorney_DoubleClick(sender As Object, e As System.EventArgs) Handles txtPlaintiffAttorney.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditPlaintiffAttorney()
    End Sub

    ''' <summary>
    ''' Same chooser-or-edit logic as the plaintiff name field, applied to m_defendant.
    ''' </summary>
    Private Sub txtDefendantName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtDefendantName.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditDefendantName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And Not e.Button.Image Is Nothing Then
            Using dlgCBE As New dlgChooseParty
                If dlgCBE.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If TypeOf (dlgCBE.Tag) Is TLCommon.CommonParty Then
                        ' As with the plaintiff, m_defendant must be non-null here because its
                        ' runtime type is the conversion target.
                        m_defendant = CType(CType(dlgCBE.Tag, TLCommon.CommonParty).ConvertTo(m_defendant.GetType), BranoBexDB.Divorce.Common.Party)
                        BindDefendantFields()
                        ShowDefendant()
                    End If
                End If
            End Using
        End If
    End Sub
    Private Sub txtDefendantName_DoubleClick(sender As Object, e As System.EventArgs) Handles txtDefendantName.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditDefendantName()
    End Sub

    Private Sub txtDefendantAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtDefendantAddress.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditDefendantAddress()
    End Sub
    Private Sub txtDefendantAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtDefendantAddress.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditDefendantAddress()
    End Sub

    Private Sub txtDefendantAttorney_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtDefendantAttorney.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditDefendantAttorney()
    End Sub
    Private Sub txtDefendantAttorney_DoubleClick(sender As Object, e As System.EventArgs) Handles txtDefendantAttorney.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditDefendantAttorney()
    End Sub

    ''' <summary>
    ''' Same chooser-or-edit logic again, here for m_caretaker.
    ''' </summary>
    Private Sub txtCaretakerName_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCaretakerName.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And e.Button.Caption = "Edit..." Then
            EditCaretakerName()
        ElseIf e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph And Not e.Button.Image Is Nothing Then
            Using dlgCBE As New dlgChooseParty
                If dlgCBE.ShowDialog = Windows.Forms.DialogResult.OK Then
                    If TypeOf (dlgCBE.Tag) Is TLCommon.CommonParty Then
                        m_caretaker = CType(CType(dlgCBE.Tag, TLCommon.CommonParty).ConvertTo(m_caretaker.GetType), BranoBexDB.Divorce.Common.Party)
                        BindCaretakerFields()
                        ShowCaretaker()
                    End If
                End If
            End Using
        End If
    End Sub
    Private Sub txtCaretakerName_DoubleClick(sender As Object, e As System.EventArgs) Handles txtCaretakerName.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditCaretakerName()
    End Sub

    Private Sub txtCaretakerAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCaretakerAddress.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditCaretakerAddress()
    End Sub
    Private Sub txtCaretakerAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtCaretakerAddress.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditCaretakerAddress()
    End Sub

    ''' <summary>
    ''' One handler serves all four radio buttons, so a single switch can raise it twice, once for
    ''' the button losing its check and once for the one gaining it. Each run copies from whichever
    ''' option is checked at that point, so repeated runs give the same result. When optOtherAddress
    ''' is checked, no branch matches and the child keeps whatever address it already had.
    ''' </summary>
    Private Sub optChildAddress_CheckedChanged(sender As Object, e As System.EventArgs) Handles optPlaintiffAddress.CheckedChanged, optDefendantAddress.CheckedChanged, optOtherAddress.CheckedChanged, optCaretakerAddress.CheckedChanged
        If optPlaintiffAddress.Checked Then
            With m_plaintiff
                m_currentChild.address1 = .address1
                m_currentChild.address2 = .address2
                m_currentChild.city = .city
                m_currentChild.state = .state
                m_currentChild.stateFull = .stateFull
                m_currentChild.zip = .zip
                ' The display text is rebuilt from the child after the copy, so the box shows the
                ' child's stored values rather than the source party's text.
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
        ElseIf optCaretakerAddress.Checked Then
            With m_caretaker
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
    ''' Only the Delete button clears the selection and logs; other buttons on the combo fall
    ''' through to the editor's default behaviour.
    ''' </summary>
    Private Sub cmbCaseMarriageState_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbCaseMarriageState.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
            LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
            cmbCaseMarriageState.SelectedItem = Nothing
        End If
    End Sub

    Private Sub cmbChildBirthState_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles cmbChildBirthState.ButtonClick
        If e.Button.Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Delete Then
            LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
            cmbChildBirthState.SelectedItem = Nothing
        End If
    End Sub
    Private Sub txtCaseMarriedLastAddress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCaseMarriedLastAddress.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditMarriageAddress()
    End Sub
    Private Sub txtCaseMarriedLastAddress_DoubleClick(sender As Object, e As System.EventArgs) Handles txtCaseMarriedLastAddress.DoubleClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditMarriageAddress()
    End Sub

    ''' <summary>
    ''' The dialog receives the current child through Tag plus both parties, and its m_thisParent is
    ''' preset before showing: gender "1", position "Father" and the case index. Those preset values
    ''' depend on m_thisParent existing as soon as the dialog is constructed.
    ''' </summary>
    Private Sub EditChildFather()
        Using dlgParent As New dlgRIDivorce_ParentInfo
            dlgParent.Tag = m_currentChild
            dlgParent.m_defendant = m_defendant
            dlgParent.m_plaintiff = m_plaintiff

            dlgParent.m_thisParent.gender = "1"
            dlgParent.m_thisParent.positionInCase = "Father"
            dlgParent.m_thisParent.caseReference = m_case.index

            dlgParent.lblParent.Text = "The father is the:"
            ' Only on OK is the chosen parent's id stored in the child's fRef, the name shown, and
            ' a conflict check run on that parent's ssn and fullName for this case. Cancel leaves
            ' the child unchanged.
            If dlgParent.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_currentChild.fRef = dlgParent.m_thisParent.id
                txtChildFather.Text = dlgParent.m_thisParent.fullName
                DoConflictCheck(dlgParent.m_thisParent.ssn, dlgParent.m_thisParent.fullName, m_case.index)
            End If
        End Using
    End Sub
    ''' <summary>
    ''' Follows the father editor's flow but presets gender "0" and position "Mother", and on OK
    ''' writes the id into mRef.
    ''' </summary>
    Private Sub EditChildMother()
        Using dlgParent As New dlgRIDivorce_ParentInfo
            dlgParent.m_defendant = m_defendant
            dlgParent.m_plaintiff = m_plaintiff

            dlgParent.m_thisParent.gender = "0"
            dlgParent.m_thisParent.positionInCase = "Mother"
            dlgParent.m_thisParent.caseReference = m_case.index

            dlgParent.lblParent.Text = "The mother is the:"
            If dlgParent.ShowDialog = Windows.Forms.DialogResult.OK Then
                m_currentChild.mRef = dlgParent.m_thisParent.id
                txtChildMother.Text = dlgParent.m_thisParent.fullName
                DoConflictCheck(dlgParent.m_thisParent.ssn, dlgParent.m_thisParent.fullName, m_case.index)
            End If
        End Using
    End Sub

    Private Sub txtChildFather_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildFather.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditChildFather()
    End Sub
    ''' <summary>
    ''' A single click opens the editor only when the field is empty. Once a father is shown, the
    ''' user has to use the button, so clicking to select text does not reopen the dialog.
    ''' </summary>
    Private Sub txtChildFather_Click(sender As Object, e As System.EventArgs) Handles txtChildFather.Click
        If txtChildFather.Text.Length = 0 Then
            LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
            EditChildFather()
        End If
    End Sub

    Private Sub txtChildMother_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtChildMother.ButtonClick
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        EditChildMother()
    End Sub
    ''' <summary>
    ''' Uses the same empty-field rule as the father field.
    ''' </summary>
    Private Sub txtChildMother_Click(sender As Object, e As System.EventArgs) Handles txtChildMother.Click
        If txtChildMother.Text.Length = 0 Then
            LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
            EditChildMother()
        End If
    End Sub

    ''' <summary>
    ''' Checking the box copies the defendant's address into the plaintiff, county included.
    ''' Unchecking does nothing, so the copied values stay in place until they are edited again.
    ''' </summary>
    Private Sub chkPlaintiffSameAddress_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkPlaintiffSameAddress.CheckedChanged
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
    ''' Mirror of the plaintiff checkbox: it copies the plaintiff's address into m_defendant when
    ''' checked and leaves it in place when unchecked.
    ''' </summary>
    Private Sub chkDefendantSameAddress_CheckedChanged(sender As Object, e As System.EventArgs) Handles chkDefendantSameAddress.CheckedChanged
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
    ''' The defendant or plaintiff option copies that party's full address into the case's
    ''' married-address fields. optCaseMarriedOther has no branch, so the case keeps its existing
    ''' married address, which can still be changed through EditMarriageAddress.
    ''' </summary>
    Private Sub optCaseMarriedAddress_CheckedChanged(sender As Object, e As System.EventArgs) Handles optCaseMarriedDefendant.CheckedChanged, optCaseMarriedPlaintiff.CheckedChanged, optCaseMarriedOther.CheckedChanged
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
    ''' The swap buttons on both party panels share this handler, so either one performs the same
    ''' full swap.
    ''' </summary>
    Private Sub btnSwapParties_Click(sender As Object, e As System.EventArgs) Handles btnSwapPlaintiff.Click, btnSwapDefendant.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod.Name, Name)
        SwapParties()
    End Sub

    ''' <summary>
    ''' The order is fixed. Each party gets its new position and is saved before its id is crossed
    ''' into the case: the old plaintiff's id goes to dReference and the old defendant's to
    ''' pReference. Example: plaintiff A, defendant B, client "Plaintiff" becomes A as "Defendant",
    ''' B as "Plaintiff", dReference = A.id, pReference = B.id, clientPosition "Defendant" and
    ''' nmcPosition "Plaintiff".
    ''' </summary>
    Private Sub SwapParties()
        m_plaintiff.positionInCase = "Defendant"
        m_plaintiff.Save()
        m_case.dReference = m_plaintiff.id

        m_defendant.positionInCase = "Plaintiff"
        m_defendant.Save()
        m_case.pReference = m_defendant.id

        ' clientPosition and nmcPosition are flipped only when clientPosition is exactly
        ' "Defendant" or "Plaintiff". Any other value leaves both unchanged.
        If m_case.clientPosition = "Defendant" Then
            m_case.clientPosition = "Plaintiff"
            m_case.nmcPosition = "Defendant"
        ElseIf m_case.clientPosition = "Plaintiff" Then
            m_case.clientPosition = "Defendant"
            m_case.nmcPosition = "Plaintiff"
        End If
        ' The case is saved only after both references and positions are updated, so the stored
        ' case points at the swapped parties.
        m_case.Save()

        ' Both parties are reloaded through the swapped references, so m_plaintiff now holds the
        ' former defendant. Every view is then rebound and redrawn so the controls follow the
        ' reloaded objects.
        m_plaintiff = Divorce.Common.Party.GetParty(m_case.pReference)
        m_defendant = Divorce.Common.Party.GetParty(m_case.dReference)
        ShowCase()
        BindPlaintiffFields()
        ShowPlaintiff()
        BindDefendantFields()
        ShowDefendant()
    End Sub

End Class
