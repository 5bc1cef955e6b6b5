Public Class dlgMADivorce_PP
    Private m_plaintiff As New BranoBexDB.Divorce.Common.Party
    Private m_defendant As New BranoBexDB.Divorce.Common.Party
    Private m_case As New BranoBexDB.TLCase

    Private Sub SwapParties()
        '   We have to switch the party's position in the case
        '   parties set to PC_DEFENDANT
        '       get the defendant
        '       set positions
        '       save

        '   Set the client's position to the opposing party's position
        '   if the client is the nmc, set nmc based on opposing party's
        '   position
        '       Also note that pReference and dReference will change.

        m_plaintiff.positionInCase = "Defendant"
        m_plaintiff.Save()
        m_case.dReference = m_plaintiff.id
        m_defendant.positionInCase = "Plaintiff"
        m_defendant.Save()
        m_case.pReference = m_defendant.id

        ' Any other clientPosition value leaves both the client and nmc positions unchanged.
        If (m_case.clientPosition = "Defendant") Then
            m_case.clientPosition = "Plaintiff"
            m_case.nmcPosition = "Defendant"
        ElseIf (m_case.clientPosition = "Plaintiff") Then
            m_case.clientPosition = "Defendant"
            m_case.nmcPosition = "Plaintiff"
        End If

        m_case.Save()
        ' The parties are reloaded by the case's new references after the case is saved.
        m_plaintiff = BranoBexDB.Divorce.Common.Party.GetParty(m_case.pReference)
        m_defendant = BranoBexDB.Divorce.Common.Party.GetParty(m_case.dReference)

        ShowParties()

    End Sub

    Private Sub ShowParties()
        txtPlaintiff.Text = m_plaintiff.fullName
        txtDefendant.Text = m_defendant.fullName
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnContinue_Click(sender As Object, e As EventArgs) Handles btnContinue.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnSwap_Click(sender As Object, e As EventArgs) Handles btnSwap.Click
        LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Me.Name)

        SwapParties()

    End Sub

    Private Sub dlgMADivorce_PP_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A minimized state is never stored, so the dialog does not reopen minimized.
        If (Me.WindowState <> FormWindowState.Minimized) Then
            My.Settings.SwapPartiesWindowState = Me.WindowState
        End If

        ' The size is stored only in the Normal state, so maximized bounds never replace the
        ' restore size.
        If (Me.WindowState <> FormWindowState.Maximized And Me.WindowState <> FormWindowState.Minimized) Then
            My.Settings.SwapPartiesWindowSize = Me.Size
        End If

        My.Settings.Save()

    End Sub

    Private Sub dlgMADivorce_PP_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The state is applied before the size, and the size is restored only for a Normal window.
        Me.WindowState = My.Settings.SwapPartiesWindowState
        If (My.Settings.SwapPartiesWindowState = FormWindowState.Normal) Then
            ' A zero width or height is treated as no stored size, so the designer size is kept.
            If (My.Settings.SwapPartiesWindowSize.Width <> 0 And My.Settings.SwapPartiesWindowSize.Height <> 0) Then
                Me.Size = My.Settings.SwapPartiesWindowSize
            End If
        End If


        ' When Tag is not a TLCase, the dialog keeps its empty case and party objects.
        If TypeOf (Me.Tag) Is BranoBexDB.TLCase Then
            m_case = Me.Tag
            m_plaintiff = BranoBexDB.Divorce.Common.Party.GetParty(m_case.pReference)
            m_defendant = BranoBexDB.Divorce.Common.Party.GetParty(m_case.dReference)
        End If

        ' I should not have gotten to this condition, Probably
        ' should have controlled it at a higher level
        ' but we cannot swap a party position if there 
        ' is only one party.

        If (m_plaintiff.id = 0 Or m_defendant.id = 0) Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Else
            ' Both names empty means nothing can be swapped, so the dialog closes with OK.
            If (m_plaintiff.fullName.Length = 0 And m_defendant.fullName.Length = 0) Then
                Me.DialogResult = DialogResult.OK
                Me.Close()
            End If
        End If

        ShowParties()

    End Sub
End Class
