''' <summary>
''' Dialog for viewing and editing one case record. Load fills the attorney list before Shown runs,
''' so ShowCase can select the case's attorney when Shown finds a case in Tag. Save validates the
''' name and attorney, copies the form back into that case and calls its Save. Offline mode makes
''' the main fields read-only and disables saving.
''' </summary>
Public Class dlgCaseInfo
    ''' <summary>
    ''' Replaced in Shown when Tag holds a case; otherwise saving writes into this fresh instance.
    ''' </summary>
    Private myCase As New BranoBexDB.TLCase

    Private Sub ShowCase()
        txtCaseName.Text = myCase.caseName
        txtCaseAOP.Text = myCase.state & "/" & myCase.aop
        txtCaseID.Text = myCase.index
        txtCaseDate.Text = myCase.cCreationDate.ToShortDateString
        ' A close date that IsDate rejects leaves the editor empty instead of failing.
        If IsDate(myCase.close_date) Then
            dtCloseDate.EditValue = myCase.close_date
        Else
            dtCloseDate.EditValue = Nothing
        End If

        ' The close date controls appear only for inactive cases.
        If myCase.active Then
            radioActive.Checked = True
            radioInactive.Checked = False
            lblCloseDate.Visible = False
            dtCloseDate.Visible = False
        Else
            radioActive.Checked = False
            radioInactive.Checked = True
            lblCloseDate.Visible = True
            dtCloseDate.Visible = True
        End If

        ' Selects the attorney whose bboNum equals aReference. With no match nothing is selected,
        ' so SaveCase will refuse to save; with several matches the last one wins.
        For Each anAttorney As BranoBexDB.Attorney In cmbAttorney.Properties.Items
            If anAttorney.bboNum = myCase.aReference Then
                cmbAttorney.SelectedItem = anAttorney
            End If
        Next

    End Sub

    Private Function SaveCase() As Boolean
        If txtCaseName.Text.Length = 0 Then
            tipError.ToolTipIcon = ToolTipIcon.Warning
            tipError.ToolTipTitle = "Case Name Required"
            tipError.Show("You must enter a name for this case.", txtCaseName, 1)
            tipError.Show("You must enter a name for this case.", txtCaseName, 5000)
            Return (False)
        End If

        ' Both checks return before anything is written, so a failed save leaves myCase unchanged.
        If cmbAttorney.SelectedItem Is Nothing Then
            tipError.ToolTipIcon = ToolTipIcon.Warning
            tipError.ToolTipTitle = "Attorney Required"
            tipError.Show("You must select an attorney for this case.", cmbAttorney, 1)
            tipError.Show("You must select an attorney for this case.", cmbAttorney, 5000)
            Return (False)
        End If

        myCase.caseName = txtCaseName.Text
        myCase.active = radioActive.Checked
        myCase.aReference = DirectCast(cmbAttorney.SelectedItem, BranoBexDB.Attorney).bboNum
        ' The close date is visible only when Inactive is chosen. An inactive case with no valid
        ' date gets today's date, and an active case has its close date cleared to an empty
        ' string.
        If dtCloseDate.Visible Then
            If IsDate(dtCloseDate.EditValue) Then
                myCase.close_date = dtCloseDate.EditValue
            Else
                myCase.close_date = Date.Today
            End If

        Else
            myCase.close_date = String.Empty
        End If

        myCase.Save()
        Return (True)


    End Function

    Private Sub dlgCaseInfo_Load(sender As Object, e As EventArgs) Handles Me.Load
        myHelpProvider.HelpNamespace = IO.Path.Combine(My.Settings.ProgramPath, "BranoBex.chm")
        ' Fill Attorney Combo Box
        cmbAttorney.Properties.Items.AddRange(BranoBexDB.Attorney.GetAttorneys.ToArray)
    End Sub

    Private Sub dlgCaseInfo_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Without a case in Tag, the fields stay blank.
        If TypeOf Me.Tag Is BranoBexDB.TLCase Then
            myCase = DirectCast(Me.Tag, BranoBexDB.TLCase)
            ShowCase()
        End If

        ' Disable fields if in offline mode
        If My.Settings.WorkOffline Then
            txtCaseName.ReadOnly = True
            radioActive.Enabled = False
            radioInactive.Enabled = False
            cmbAttorney.Enabled = False
            btnSave.Enabled = False
        End If
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        LogUXEvent(System.Reflection.MethodBase.GetCurrentMethod().Name, Me.Name)
        ' The dialog closes with OK only when validation passes; otherwise it stays open showing
        ' the warning tip.
        If SaveCase() Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub radioActive_CheckedChanged(sender As Object, e As EventArgs) Handles radioActive.CheckedChanged
        ' Checking either radio button changes radioActive's state, so this one handler covers
        ' both.
        lblCloseDate.Visible = radioInactive.Checked
        dtCloseDate.Visible = radioInactive.Checked
    End Sub
End Class
