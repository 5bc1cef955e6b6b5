' Opens and edits the case chosen in lstCases, and both methods read the selected item's Tag.
' WorkCase reuses an open frmCaseDocs MDI child whose Tag equals that Tag, or creates one. It then
' attaches the form to this form's MDI parent, loads it with SetCase and shows it. EditCase treats
' the Tag as a TLCase and opens a modal editor picked by the case's state and area-of-practice
' pair. Pairs with no editor lead to update prompts instead. Only a completed editor dialog is
' followed by a case-list refresh.
Imports DevExpress.XtraEditors
Imports BranoBexDB
Partial Class frmNav
    Inherits DevExpress.XtraBars.Ribbon.RibbonForm


    Private Sub WorkCase()
        ' With no selection this returns quietly, unlike EditCase, which shows a tooltip.
        If lstCases.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Dim theFrm As frmCaseDocs = Nothing
        Dim theChildren() As Form = Me.MdiParent.MdiChildren
        Dim nextChild As Form
        ' The loop does not stop at the first match, so if several case-document children share
        ' the Tag, the last one found is reused.
        For Each nextChild In theChildren
            If TypeOf (nextChild) Is frmCaseDocs Then
                If nextChild.Tag.Equals(lstCases.SelectedItems(0).Tag) Then
                    theFrm = nextChild
                End If
            End If
        Next
        If theFrm Is Nothing Then
            theFrm = New frmCaseDocs
        End If
        ' The Tag is set again even on a reused form, so SetCase always works from the currently
        ' selected item's Tag.
        theFrm.Tag = lstCases.SelectedItems(0).Tag
        theFrm.MdiParent = Me.MdiParent
        ' SetCase runs before the form is shown, and the form is shown only if it has not been
        ' disposed by then.
        theFrm.SetCase()

        If theFrm.IsDisposed = False Then
            theFrm.Show()
            theFrm.BringToFront()
        End If
    End Sub


    Private Sub EditCase()
        ' Editing stops at once when IsExpired(True) returns true.
        If IsExpired(True) Then Exit Sub

        If lstCases.SelectedItems.Count = 0 Then
            tipError.ToolTipIcon = ToolTipIcon.Info
            tipError.ToolTipTitle = "Selection Required"
            tipError.Show("You must select a case before you can edit it.", lstCases, 1)
            ' The second call keeps the balloon up for five seconds after the one-millisecond call
            ' before it.
            tipError.Show("You must select a case before you can edit it.", lstCases, 5000)
            Exit Sub
        End If

        Dim theCase As TLCase

        ' The selected item's Tag must hold a TLCase; the state and aop fields below choose the
        ' editor.
        theCase = lstCases.SelectedItems(0).Tag

        ' Each branch needs an exact state code and area text together, so the same area text
        ' gives different forms per state. For example, "Real Estate" opens frmMARealEstate for MA
        ' but frmVTRealEstate for VT.
        If theCase.state = "MA" And theCase.aop = "Workers Compensation" Then

            ' The case reaches the editor only through Tag, and Using disposes the form once
            ' ShowDialog returns.
            Using theFrm As New frmMAWorkersComp
                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using

        ElseIf theCase.state = "MA" And theCase.aop = "Corporate Filings" Then

            Using theFrm As New frmMACorporate
                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        ElseIf theCase.state = "MA" And theCase.aop = "General Litigation" Then

            Using theFrm As New frmMAGenLit
                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using

        ElseIf theCase.state = "MA" And theCase.aop = "Personal Injury" Then

            Using theFrm As New frmMAPI
                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        ElseIf theCase.state = "MA" And theCase.aop = "Criminal Law" Then

            Using theFrm As New frmMACriminal
                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        ElseIf theCase.state = "MA" And theCase.aop = "Real Estate" Then

            Using theFrm As New frmMARealEstate
                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        ElseIf theCase.state = "RI" And theCase.aop = "Real Estate" Then

            Using theFrm As New frmRIRealEstate
                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using

        ElseIf theCase.state = "RI" And theCase.aop = "Family Law" Then

            Using theFrm As New frmRIDivorce
                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        ElseIf theCase.state = "NH" And theCase.aop = "Domestic Relations" Then

            Using theFrm As New frmNHDivorce
                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        ElseIf theCase.state = "MA" And theCase.aop = "Divorce and Family Law" Then

            Using theFrm As New frmMADivorce

                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        ElseIf theCase.state = "RI" And theCase.aop = "Probate Law" Then

            Using theFrm As New frmRIProbate

                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        ElseIf theCase.state = "MA" And theCase.aop = "Probate Law" Then

            Using theFrm As New frmMAProbate

                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        ElseIf theCase.state = "FL" And theCase.aop = "Family Law" Then

            Using theFrm As New frmFLDivorce

                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        ElseIf theCase.state = "ME" And theCase.aop = "Family Matters" Then

            Using theFrm As New frmMEDivorce

                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        ElseIf theCase.state = "SC" And theCase.aop = "Family Court" Then

            Using theFrm As New frmSCDivorce

                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        ElseIf theCase.state = "CT" And theCase.aop = "Family Law" Then

            Using theFrm As New frmCTDivorce

                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        ElseIf theCase.state = "VT" And theCase.aop = "Family Law" Then

            Using theFrm As New frmVTDivorce

                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        ElseIf theCase.state = "VT" And theCase.aop = "Real Estate" Then

            Using theFrm As New frmVTRealEstate

                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        ElseIf theCase.state = "NH" And theCase.aop = "Real Estate" Then

            Using theFrm As New frmNHRealEstate

                theFrm.Tag = theCase
                theFrm.ShowDialog()

            End Using
        Else

            ' While any of the three update workers is running, the user gets only an information
            ' message and the method returns.
            If UpdateCheckWorker.IsBusy Or DoUpdateWorker.IsBusy Or SubscriptionWorker.IsBusy Then
                XtraMessageBox.Show("BranoBex needs to be updated in order to use this area of law." & vbNewLine & "An update is currently in progress; please wait until the" & vbNewLine & "updates are installed before trying to use this area of law again.", "Update Needed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

            ' The saved UpdateWaiting setting decides between offering to install a downloaded
            ' update and offering to check for one.
            If My.Settings.UpdateWaiting Then

                Dim theRes As DialogResult

                theRes = XtraMessageBox.Show("BranoBex needs to be updated in order to use this area of law." & vbNewLine & "An update has been downloaded and is ready to be installed. Do" & vbNewLine & "you want to install this update now?", "Update Needed", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)

                If theRes = DialogResult.Yes Then

                    ' The waiting flag is cleared and saved only once the installer is found. If
                    ' the file is missing, the flag stays set, nothing is started and the app
                    ' keeps running.
                    Dim upFolder As String
                    ' upFolder holds the full path of the installer file in the current user's
                    ' application-data folder.
                    upFolder = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData, "branobex_update.exe")

                    If My.Computer.FileSystem.FileExists(upFolder) Then
                        My.Settings.UpdateWaiting = False
                        My.Settings.Save()

                        ' The installer is started and the application then exits, so nothing
                        ' after this line runs on this path.
                        Process.Start(upFolder)
                        Application.Exit()
                    Else
                        XtraMessageBox.Show("The downloaded update could not be found.", "Update Needed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                ElseIf theRes = DialogResult.No Then

                    ' The message names the values selected in cmbState and cmbAOP, not the
                    ' selected case's own state and aop.
                    XtraMessageBox.Show("You will not be able to use the area of law '" & cmbState.SelectedItem & "/" & cmbAOP.SelectedItem & "'" & vbNewLine & "until you install the latest program updates for BranoBex.", "Update Needed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    Exit Sub
                End If


            Else

                Dim theRes As DialogResult

                theRes = XtraMessageBox.Show("BranoBex needs to be updated in order to use this area of law." & vbNewLine & "Do you want to check for updates now?", "Update Needed", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                If theRes = DialogResult.Yes Then

                    ' The update check runs modally, and the method then leaves at the exit below
                    ' without opening an editor.
                    Using theFrm As New frmUpdate
                        theFrm.ShowDialog()

                    End Using
                ElseIf theRes = DialogResult.No Then
                    XtraMessageBox.Show("You will not be able to use the area of law '" & cmbState.SelectedItem & "/" & cmbAOP.SelectedItem & "'" & vbNewLine & "until you install the latest program updates for BranoBex.", "Update Needed", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Else

                    Exit Sub
                End If

            End If

            ' Every pair with no editor ends here, whatever the user answered, so the case list is
            ' not refreshed.
            Exit Sub
        End If
        ' The list is reloaded with an empty argument only after one of the matched editor dialogs
        ' has closed.
        CaseListRefresh("")

    End Sub


End Class
