' Drives the loading, closing and folder-choice behaviour of the Massachusetts real-estate case
' wizard, plus a conflict-of-interest check. Tag decides the mode for both Load and FormClosing: a
' TLCase means an existing case is being edited, and Nothing means a new case. On load, an edited
' case pulls in its property, its money records and its deed into the form's fields, while a new
' case gets its state and area of practice filled in. On closing, a new case offers save, discard
' or stay, and an edited case only asks for confirmation.
Imports DevExpress.XtraEditors
Imports BranoBexDB

Partial Public Class frmMARealEstate
    Inherits DevExpress.XtraEditors.XtraForm

    Private Sub DoConflictCheck(theSSN As String, theName As String, thisCaseID As Integer)
        Dim results As New ArrayList
        results = TL2Database.CheckForConflictsOfInterest(theSSN, theName, thisCaseID)
        ' The dialog appears only when the lookup returns at least one match; otherwise nothing is
        ' shown.
        If results.Count > 0 Then
            Using conflicts As New dlgConflicts
                Dim lvI As New List(Of ListViewItem)
                For Each x As String In results
                    Dim itm = New ListViewItem
                    itm.Text = x
                    lvI.Add(itm)
                Next
                conflicts.lstConflicts.Items.AddRange(lvI.ToArray)
                ' Each column is sized to its content once items exist, or to its header text when
                ' the list is empty.
                For Each col As ColumnHeader In conflicts.lstConflicts.Columns
                    If conflicts.lstConflicts.Items.Count = 0 Then
                        col.AutoResize(ColumnHeaderAutoResizeStyle.HeaderSize)
                    Else
                        col.AutoResize(ColumnHeaderAutoResizeStyle.ColumnContent)
                    End If
                Next
                conflicts.lstConflicts.Sort()
                conflicts.lblHeading.Text = "These parties share the same name/SSN/taxID as " & theName
                conflicts.ShowDialog()
            End Using
        End If
    End Sub

    Private Sub optCaseFolder_CheckedChanged(sender As Object, e As EventArgs) Handles optDefaultCaseFolder.CheckedChanged, optCustomCaseFolder.CheckedChanged

        ' Both option buttons share this handler, so the custom path controls show only while the
        ' custom option is checked; hiding them leaves their text unchanged.
        lblCustomCaseFolder.Visible = optCustomCaseFolder.Checked
        txtCustomCaseFolder.Visible = optCustomCaseFolder.Checked

    End Sub

    Private Sub txtCustomCaseFolder_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtCustomCaseFolder.ButtonClick

        Utilities.LogUXEvent(System.Reflection.MethodInfo.GetCurrentMethod().Name, Name)

        Using folderDlg As New System.Windows.Forms.FolderBrowserDialog
            folderDlg.Description = "Select the folder where you'd like to have BranoBex save your documents."
            If folderDlg.ShowDialog() = DialogResult.OK Then
                ' The text box is updated only for a non-empty path that still exists; otherwise
                ' it keeps its previous value.
                If folderDlg.SelectedPath.Length > 0 And My.Computer.FileSystem.DirectoryExists(folderDlg.SelectedPath) Then
                    txtCustomCaseFolder.Text = folderDlg.SelectedPath
                End If
            End If
        End Using

    End Sub

    Private Sub frmMARealEstate_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Only user-initiated closes prompt; other close reasons, or a close after a discard has
        ' set m_cancelClicked, pass straight through.
        If e.CloseReason = CloseReason.UserClosing And Not m_cancelClicked Then
            If Tag Is Nothing Then
                Dim res As DialogResult
                Using dlg As New dlgConfirmExit
                    res = dlg.ShowDialog
                End Using
                ' No means discard: the temporarily saved records are deleted and the form is
                ' allowed to close.
                If res = Windows.Forms.DialogResult.No Then
                    ' The deletes run in order, so an exception stops the remaining ones; the
                    ' error is logged and shown, but the close still goes ahead.
                    Try
                        m_case.Delete()
                        m_deed.Delete()
                        m_property.Delete()
                        m_mortgage.Delete()
                        m_otherMortgage.Delete()
                        m_financing.Delete()
                    Catch ex As Exception
                        My.Application.Log.WriteException(ex)
                        XtraMessageBox.Show("There was a problem deleting the temporarily saved information for this case:" & vbCrLf & vbCrLf & ex.Message, "Error Deleting Temporary Objects", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                    m_cancelClicked = True
                    Exit Sub
                ElseIf res = Windows.Forms.DialogResult.Yes Then
                    Try
                        SaveCase()
                    Catch ex As Exception
                        XtraMessageBox.Show("There was a problem saving your case:" & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & "Your case may not have been fully saved.", "Error Saving Case", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' A failed save cancels the close so the user can try again.
                        e.Cancel = True
                        Exit Sub
                    End Try
                    ' The default folder is created only when the case has a non-zero index after
                    ' saving.
                    If optDefaultCaseFolder.Checked And m_case.index <> 0 Then
                        CreateDefaultCaseFolder()
                    End If
                    Exit Sub
                Else
                    ' Any other result, such as Cancel, keeps the wizard open.
                    e.Cancel = True
                    Exit Sub
                End If
            Else
                ' When editing, Yes closes without saving and No keeps the form open.
                If XtraMessageBox.Show("Are you sure you want to exit the wizard?", "Confirm Exit", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                Else
                    e.Cancel = True
                End If
            End If
        End If
    End Sub

    Private Sub frmMARealEstate_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' The parties list sorts on its first column from the start.
        myListViewSorter.SortColumn = 0
        lstParties.ListViewItemSorter = myListViewSorter
        LoadMyAttorneys()

        ' A Tag that is not a TLCase exits without applying the new-case defaults.
        If Tag IsNot Nothing Then
            If TypeOf Tag Is TLCase Then
                m_case = Tag
                m_property = RealEstate.Common.PropertyInfo.GetProperty(m_case.pReference)
                ' Each money record is routed by reType; a later record of the same type
                ' overwrites an earlier one, and unknown types are ignored.
                For Each moneyItem As RealEstate.Common.Money In RealEstate.Common.Money.GetAllMoney(m_case.index)
                    If moneyItem.reType = "Mortgage" Then
                        m_mortgage = moneyItem
                    ElseIf moneyItem.reType = "OtherMortgage" Then
                        m_otherMortgage = moneyItem
                    ElseIf moneyItem.reType = "Financing" Then
                        m_financing = moneyItem
                    End If
                Next
                ' Only the last deed returned is kept.
                For Each deedItem As RealEstate.Common.Deed In RealEstate.Common.Deed.GetDeeds(m_case.index)
                    m_deed = deedItem
                Next

                ' "&&" shows a literal ampersand and "&N" makes N the keyboard mnemonic, giving
                ' "Save & Next >".
                CaseWizard.NextText = "Save && &Next >"

                Text = "Edit Case - " & m_case.caseName
            Else
                Exit Sub
            End If
        Else
            ' New case: m_case must already exist here, since only its fields are set.
            m_case.state = "MA"
            m_case.stateFull = "Massachusetts"
            m_case.aop = "Real Estate"
        End If

    End Sub

End Class
